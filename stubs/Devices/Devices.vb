' Devices: stand-in program for the station's hardware (not rebuilt: three Impinj RFID readers and
' the Gantner G400 digital I/O controller). It listens on
'   reader1 127.0.0.1:5084   reader2 127.0.0.2:5084   reader3 127.0.0.3:5084   io 127.0.0.1:5090
' where the program's LLRPControl and G400_IO stand-ins connect, prints READY, then runs the lines of
' the script file given as its argument (if any) and then the lines of its standard input, until
' stdin closes. Commands (one a line; '#' starts a comment):
'   reader1|reader2|reader3|io <text>   send <text> as one line to that device's connected client(s)
'       reader: TAG <antenna> <epc-hex> <rssi> [<tid-hex>]   (reported only while the app reads, on
'               an antenna it enabled; no antenna configured = all; the TID defaults to the EPC)
'       io:     IN <index> <0|1>                              (0 = OFF = product present)
'     and two shorthands a reader expands to a TAG line:
'       BAY <antenna> <warehouse> <aisle> <bay> <rssi> [<tid>]  e.g. reader1 BAY 1 PRI1 01 03 -50
'       PLATE <antenna> <plate> <rssi> [<tid>]                  e.g. reader1 PLATE 3 00012345 -61.5
'   bay <warehouse> <aisle> <bay>     print the bay tag EPC      plate <plate>   print the plate EPC
'   wait <device> [ms]                wait (default 10000 ms) until the device has a client
'   sleep <ms>
' Output lines: READY; CONNECTED <device> / DISCONNECTED <device>; "<device> <line>" for each line
' the app sends (io OUT <name> <0|1>); "sent <device> <line>"; "dropped <device> (no client)";
' "error <message>"; the EPC hex for bay/plate.
' EPC layout (96 bits, the GalaxyTrack.Pridanor.TagStructure stand-in's own; text is ASCII padded
' with 00 bytes): bay tag = 42, warehouse(4), aisle(4), bay(2), 00; license plate = 4C, plate(11).
' The end-of-aisle marker is the bay tag with aisle END and bay OF.
Module Devices

    Private ReadOnly Names() As String = {"reader1", "reader2", "reader3", "io"}
    Private ReadOnly Ends() As IPEndPoint = {New IPEndPoint(IPAddress.Parse("127.0.0.1"), 5084), New IPEndPoint(IPAddress.Parse("127.0.0.2"), 5084),
                                             New IPEndPoint(IPAddress.Parse("127.0.0.3"), 5084), New IPEndPoint(IPAddress.Parse("127.0.0.1"), 5090)}
    Private ReadOnly Clients() As List(Of Socket) = {New List(Of Socket), New List(Of Socket), New List(Of Socket), New List(Of Socket)}
    Private ReadOnly OutLock As New Object

    Function Main(args() As String) As Integer
        For i As Integer = 0 To Names.Length - 1
            Dim l As New TcpListener(Ends(i))
            l.Start()
            Dim n As Integer = i
            Call New Thread(Sub() Accept(n, l)) With {.IsBackground = True}.Start()
        Next
        Say("READY")
        If args.Length > 0 Then
            For Each line As String In File.ReadAllLines(args(0))
                Run(line)
            Next
        End If
        Dim s As String = Console.ReadLine()
        While s IsNot Nothing
            Run(s)
            s = Console.ReadLine()
        End While
        Return 0
    End Function

    Private Sub Say(text As String)
        SyncLock OutLock
            Console.Out.WriteLine(text)
            Console.Out.Flush()
        End SyncLock
    End Sub

    Private Sub Accept(i As Integer, l As TcpListener)
        Do
            Dim s As Socket = l.AcceptSocket()
            SyncLock Clients(i)
                Clients(i).Add(s)
            End SyncLock
            Say("CONNECTED " & Names(i))
            Call New Thread(Sub() Receive(i, s)) With {.IsBackground = True}.Start()
        Loop
    End Sub

    Private Sub Receive(i As Integer, s As Socket)
        Try
            Using r As New StreamReader(New NetworkStream(s, True), Encoding.ASCII)
                Dim line As String = r.ReadLine()
                While line IsNot Nothing
                    Say(Names(i) & " " & line.Trim())
                    line = r.ReadLine()
                End While
            End Using
        Catch ex As IOException
        End Try
        SyncLock Clients(i)
            Clients(i).Remove(s)
        End SyncLock
        Say("DISCONNECTED " & Names(i))
    End Sub

    Private Sub Run(line As String)
        Dim p() As String = line.Split({"#"c}, 2)(0).Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        If p.Length = 0 Then Return
        Try
            Dim dev As Integer = Array.IndexOf(Names, p(0).ToLowerInvariant())
            Select Case p(0).ToLowerInvariant()
                Case "sleep" : Thread.Sleep(Integer.Parse(p(1)))
                Case "bay" : Say(Epc(&H42, {p(1), p(2), p(3)}, {4, 4, 2}))
                Case "plate" : Say(Epc(&H4C, {p(1)}, {11}))
                Case "wait"
                    Dim d As Integer = Array.IndexOf(Names, p(1).ToLowerInvariant()), until As Date = Date.UtcNow.AddMilliseconds(If(p.Length > 2, Integer.Parse(p(2)), 10000))
                    While ClientCount(d) = 0 AndAlso Date.UtcNow < until
                        Thread.Sleep(50)
                    End While
                    If ClientCount(d) = 0 Then Say("error no client on " & p(1))
                Case Else
                    If dev < 0 OrElse p.Length < 2 Then Throw New ArgumentException("unknown command: " & line.Trim())
                    Dim text As String = String.Join(" ", p, 1, p.Length - 1)
                    If dev < 3 AndAlso p(1).ToUpperInvariant() = "BAY" Then
                        text = String.Join(" ", "TAG", p(2), Epc(&H42, {p(3), p(4), p(5)}, {4, 4, 2}), String.Join(" ", p, 6, p.Length - 6))
                    ElseIf dev < 3 AndAlso p(1).ToUpperInvariant() = "PLATE" Then
                        text = String.Join(" ", "TAG", p(2), Epc(&H4C, {p(3)}, {11}), String.Join(" ", p, 4, p.Length - 4))
                    End If
                    Send(dev, text)
            End Select
        Catch ex As Exception
            Say("error " & ex.Message)
        End Try
    End Sub

    Private Function ClientCount(i As Integer) As Integer
        SyncLock Clients(i)
            Return Clients(i).Count
        End SyncLock
    End Function

    Private Sub Send(i As Integer, text As String)
        Dim data() As Byte = Encoding.ASCII.GetBytes(text & vbLf), sent As Boolean
        SyncLock Clients(i)
            For Each s As Socket In Clients(i)
                Try
                    s.Send(data)
                    sent = True
                Catch ex As SocketException
                End Try
            Next
        End SyncLock
        Say(If(sent, "sent " & Names(i) & " " & text, "dropped " & Names(i) & " (no client)"))
    End Sub

    ''' <summary>24 hex digits: the header byte, each value in ASCII padded with 00 bytes to its width, then 00 bytes.</summary>
    Private Function Epc(header As Byte, values() As String, widths() As Integer) As String
        Dim b(11) As Byte, pos As Integer = 1
        b(0) = header
        For i As Integer = 0 To values.Length - 1
            Dim t() As Byte = Encoding.ASCII.GetBytes(values(i))
            If t.Length > widths(i) Then Throw New ArgumentException("'" & values(i) & "' is longer than " & widths(i) & " characters")
            t.CopyTo(b, pos)
            pos += widths(i)
        Next
        Return BitConverter.ToString(b).Replace("-", "")
    End Function

End Module

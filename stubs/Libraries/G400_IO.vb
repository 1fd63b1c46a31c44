' Stand-in for the outside digital I/O driver G400_IO (Gantner G400 I/O controller; global namespace,
' so every piece of clsSystemManager sees it). A plain device stand-in: it connects over TCP to
' ip:port (own background thread via LineLink, reconnecting every second while down; Connected = TCP
' connection up), turns each `IN <index> <0|1>` line into an InputChanged event and sends
' `OUT <name> <0|1>` for each output the program sets (names: SystemReady, SLGreen, SLAmber, SLRed,
' Audible, PassFail).
Imports RenleTro.MicroIO

Public Class G400_IO
    Inherits LineLink

    Public Event ConnectionStatusChanged(sender As Object, e As Boolean)
    Public Event InputChanged(sender As Object, e As InputChange)

    Private mRegister As Integer

    Public Sub New(ip As String, port As Integer)
        MyBase.New("G400_IO " & ip & ":" & port, ip, port)
    End Sub

    Public Sub SetSystemReadyState(state As Boolean)
        SetOutput("SystemReady", state)
    End Sub
    Public Sub SetSLGreen(state As Boolean)
        SetOutput("SLGreen", state)
    End Sub
    Public Sub SetSLAmber(state As Boolean)
        SetOutput("SLAmber", state)
    End Sub
    Public Sub SetSLRed(state As Boolean)
        SetOutput("SLRed", state)
    End Sub
    Public Sub SetAudibleState(state As Boolean)
        SetOutput("Audible", state)
    End Sub
    Public Sub Process_PassFail(state As Boolean)
        SetOutput("PassFail", state)
    End Sub

    Protected Overrides Sub OnConnection(up As Boolean)
        RaiseEvent ConnectionStatusChanged(Me, up)
    End Sub

    Private Sub SetOutput(name As String, state As Boolean)
        Send("OUT " & name & If(state, " 1", " 0"))
    End Sub

    Protected Overrides Sub OnLine(line As String)
        Dim p() As String = line.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        Dim index, state As Byte
        If p.Length < 3 OrElse Not p(0).Equals("IN", StringComparison.OrdinalIgnoreCase) OrElse
           Not Byte.TryParse(p(1), index) OrElse index > 30 OrElse Not Byte.TryParse(p(2), state) OrElse state > 1 Then Return
        mRegister = If(state = 1, mRegister Or (1 << index), mRegister And Not (1 << index))
        RaiseEvent InputChanged(Me, New InputChange(index, state, mRegister))
    End Sub

End Class

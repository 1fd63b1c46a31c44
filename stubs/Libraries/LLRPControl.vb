' Stand-in for the outside RFID reader library (RenleTro.RFID, not available here): the Impinj LLRP
' reader driver class LLRPControl (global namespace, as the app imports and uses it) and the EPC
' encoding base RenleTro.RFID.EPCglobal.TDS.EPCEncoding. It is a plain device stand-in: it does not
' speak LLRP. It connects over TCP to <address>:5084 (own background thread, reconnecting every
' second while down; Connected = TCP connection up) and reads text lines; while reading is enabled
' (EnableRead ... DisableRead) each `TAG <antenna> <epc-hex> <rssi> [<tid-hex>]` line becomes one
' TagsObserved event. Antennas: with no antenna configuration every antenna reads, otherwise only
' the ones configured enabled. LineLink is also the base of the G400_IO stand-in.
Imports System.Collections
Imports System.Globalization
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports RenleTro.Logger
Imports RenleTro.RFID.EPCglobal.TDS

Public Class LLRPControl
    Inherits LineLink

    Public Enum CtrlState
        Idle
        EnablingRead
        DecodingTags
        Set_EM_PUB_CONFIG
        Set_EM_PUB_ENABLE
    End Enum

    Public Enum CtrlEventId
        EnableRead
    End Enum

    Public Class RFIDMode
        Public Enum RFIDModeIdentifier
            MaxThroughput
            HybridMode
            DenseReader_M4
            DenseReader_M8
            MaxMiller
            AutoSet
            AutoSet_Statid
            AutoSet_Static_Fast
            AutoSet_Static_DRM
        End Enum
        Public Enum RFIDSearchMode
            Reader_Selected
            Single_Target
            Dual_Target
            Single_Target_With_Suppression
        End Enum
        Public Enum RFIDSession
            Session0
            Session1
            Session2
            Session3
        End Enum
        Public Property ReaderMode As RFIDModeIdentifier = RFIDModeIdentifier.AutoSet
        Public Property SearchMode As RFIDSearchMode = RFIDSearchMode.Single_Target
        Public Property Session As RFIDSession = RFIDSession.Session1
    End Class

    ''' <summary>One tag read: antenna port, RSSI (dBm), the EPC and the tag's TID.</summary>
    Public Class TagActivity
        Private ReadOnly mTid As String
        Public Sub New(antenna As Integer, epc As EPCEncoding, rssi As Double, tid As String)
            Me.Antenna = antenna : EPCTag = epc : Me.RSSI = rssi : mTid = tid
        End Sub
        Public ReadOnly Property Antenna As Integer
        Public ReadOnly Property RSSI As Double
        Public ReadOnly Property EPCTag As EPCEncoding
        ''' <summary>The TID given on the TAG line; a tag sent without one uses its EPC hex.</summary>
        Public Function SerializedTIDString() As String
            Return If(mTid, EPCTag.GetHexStringFull())
        End Function
    End Class

    Private Const ReaderPort As Integer = 5084

    Public Event ConnectionStatusChanged(IsConnected As Boolean)
    Public Event StatusChange(sender As LLRPControl, state As CtrlState)
    Public Event TagsObserved(sender As Object, tags As ArrayList)

    Private ReadOnly mLock As New Object
    Private ReadOnly mAntennas As New Dictionary(Of Integer, Boolean)
    Private mMode As New RFIDMode
    Private mReading As Boolean
    Private mState As CtrlState = CType(-1, CtrlState)

    Public Property ActivationKey As String = ""

    Public Sub New(address As String)
        MyBase.New("LLRPControl " & address, address, ReaderPort)
    End Sub

    Public Sub SetRFIDConfig(mode As RFIDMode.RFIDModeIdentifier, session As RFIDMode.RFIDSession, search As RFIDMode.RFIDSearchMode)
        mMode = New RFIDMode With {.ReaderMode = mode, .Session = session, .SearchMode = search}
    End Sub

    Public Sub SetAntennaConfiguration(port As Integer, enabled As Boolean, txPower_dBm As Double, sensitivity As Integer)
        SyncLock mAntennas
            mAntennas(port) = enabled
        End SyncLock
        AppLogger.LogMsg(LogLevel.Debug, "LLRPControl {0}: antenna {1} enabled={2} power={3} dBm sensitivity={4}", Host, port, enabled, txPower_dBm, sensitivity)
    End Sub

    Public Sub ClearAntennaConfiguration()
        SyncLock mAntennas
            mAntennas.Clear()
        End SyncLock
    End Sub

    Public Sub EnableRead(id As CtrlEventId)
        mReading = True
        SetState(CtrlState.EnablingRead)
        SetState(CtrlState.DecodingTags)
    End Sub

    Public Sub DisableRead()
        mReading = False
        SetState(CtrlState.Idle)
    End Sub

    ''' <summary>Stops reading and waits up to ms for a TagsObserved event in progress to end.</summary>
    Public Sub DisableReadWithWait(ms As Integer)
        DisableRead()
        If Monitor.TryEnter(mLock, ms) Then Monitor.Exit(mLock)
    End Sub

    Private Sub SetState(s As CtrlState)
        If Not IsConnected OrElse mState = s Then Return
        mState = s
        RaiseEvent StatusChange(Me, s)
    End Sub

    Protected Overrides Sub OnConnection(up As Boolean)
        RaiseEvent ConnectionStatusChanged(up)
        mState = CType(-1, CtrlState)
        If up Then SetState(If(mReading, CtrlState.DecodingTags, CtrlState.Idle))
    End Sub

    Protected Overrides Sub OnLine(line As String)
        Dim p() As String = line.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        If p.Length < 4 OrElse Not p(0).Equals("TAG", StringComparison.OrdinalIgnoreCase) OrElse Not mReading Then Return
        Dim antenna As Integer, rssi As Double
        If Not Integer.TryParse(p(1), antenna) OrElse Not Double.TryParse(p(3), NumberStyles.Float, CultureInfo.InvariantCulture, rssi) Then Return
        SyncLock mAntennas
            If mAntennas.Count > 0 AndAlso Not (mAntennas.ContainsKey(antenna) AndAlso mAntennas(antenna)) Then Return
        End SyncLock
        Dim epc As EPCEncoding = EPCEncoding.FromHex(p(2))
        If epc Is Nothing Then Return
        SyncLock mLock
            RaiseEvent TagsObserved(Me, New ArrayList From {New TagActivity(antenna, epc, rssi, If(p.Length > 4, p(4).ToUpperInvariant(), Nothing))})
        End SyncLock
    End Sub

End Class

''' <summary>TCP client thread that keeps a line connection to host:port up (retrying every second)
''' and hands each received line and each connect/disconnect to the device class.</summary>
Public MustInherit Class LineLink
    Inherits RenleTro.Threading.ThreadManager

    Private ReadOnly mName As String
    Private ReadOnly mPort As Integer
    Private mSocket As Socket

    Friend Sub New(name As String, host As String, port As Integer)
        mName = name : Me.Host = host : mPort = port
    End Sub

    Protected MustOverride Sub OnConnection(up As Boolean)
    Protected MustOverride Sub OnLine(line As String)

    Friend ReadOnly Property Host As String

    Public Overrides ReadOnly Property Name As String
        Get
            Return mName
        End Get
    End Property

    Public ReadOnly Property IsConnected As Boolean
        Get
            Return mSocket IsNot Nothing
        End Get
    End Property

    Friend Sub Send(line As String)
        Dim s As Socket = mSocket
        If s Is Nothing Then Return
        Try
            s.Send(Encoding.ASCII.GetBytes(line & vbLf))
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Warning, "{0}: send failed: {1}", mName, ex.Message)
        End Try
    End Sub

    Private Sub Notify(a As Action)
        Try
            a()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exception, "{0}: event handler failed: {1}", mName, ex)
        End Try
    End Sub

    Protected Overrides Sub ThreadMain()
        Dim buf(4095) As Byte
        Do
            Dim s As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Try
                s.Connect(Host, mPort)
                mSocket = s
                Notify(Sub() OnConnection(True))
                Dim pending As New StringBuilder
                Do Until ShutdownEvent.WaitOne(0)
                    If Not s.Poll(200000, SelectMode.SelectRead) Then Continue Do
                    Dim n As Integer = s.Receive(buf)
                    If n = 0 Then Exit Do
                    pending.Append(Encoding.ASCII.GetString(buf, 0, n))
                    Dim text As String = pending.ToString(), i As Integer = text.IndexOf(ControlChars.Lf)
                    While i >= 0
                        Dim line As String = text.Substring(0, i).Trim()
                        text = text.Substring(i + 1)
                        If line <> "" Then Notify(Sub() OnLine(line))
                        i = text.IndexOf(ControlChars.Lf)
                    End While
                    pending.Clear().Append(text)
                Loop
            Catch ex As SocketException
            Finally
                s.Close()
                If mSocket IsNot Nothing Then
                    mSocket = Nothing
                    Notify(Sub() OnConnection(False))
                End If
            End Try
        Loop Until ShutdownEvent.WaitOne(1000)
    End Sub

End Class

Namespace RenleTro.RFID.EPCglobal.TDS

    ''' <summary>An EPC as read from a tag (normally 96 bits), held as bytes.</summary>
    Public Class EPCEncoding

        Protected ReadOnly Bytes() As Byte

        Public Sub New(epc() As Byte)
            Bytes = epc
        End Sub

        ''' <summary>The EPC for a hex string of whole bytes, or Nothing when it is not one.</summary>
        Friend Shared Function FromHex(hex As String) As EPCEncoding
            Dim b() As Byte = ParseHex(hex)
            Return If(b Is Nothing, Nothing, New EPCEncoding(b))
        End Function

        Friend Shared Function ParseHex(hex As String) As Byte()
            If hex Is Nothing OrElse hex.Length = 0 OrElse hex.Length Mod 2 <> 0 Then Return Nothing
            Dim b(hex.Length \ 2 - 1) As Byte
            For i As Integer = 0 To b.Length - 1
                If Not Byte.TryParse(hex.Substring(i * 2, 2), NumberStyles.AllowHexSpecifier, Nothing, b(i)) Then Return Nothing
            Next
            Return b
        End Function

        Public Function GetHexString() As String
            Return BitConverter.ToString(Bytes).Replace("-", "")
        End Function

        Public Function GetHexStringFull() As String
            Return GetHexString()
        End Function

    End Class

End Namespace

Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Pridanor.CycleCount

''' <summary>
''' The program as a user runs it, behind the licence: the test assigns App.Configuration, starts the
''' stand-ins, then creates frmMain as ControlApp does and runs it with its own message loop.
''' </summary>
Public Class Station
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "station-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly StandIns As New List(Of StandIn)
    Public Devices As StandIn
    Public Form As frmMain
    Private mUiThread As Thread

    ''' <summary>Starts the stand-ins named (SqlServer, CoreService, Devices) and the main window.</summary>
    Public Sub New(ParamArray standInNames() As String)
        Directory.CreateDirectory(Folder)
        Dim sqlPort As Integer = StandIn.FreePort()
        Try
            For Each name As String In standInNames
                Select Case name
                    Case "SqlServer" : StandIns.Add(New StandIn(name, sqlPort.ToString(), Path.Combine(Folder, "GalaxyTRACK.db")))
                    Case "CoreService" : StandIns.Add(New StandIn(name, "8730", Path.Combine(Folder, "CoreServiceState.xml")))
                    Case "Devices" : Devices = New StandIn(name) : StandIns.Add(Devices)
                End Select
            Next
        Catch
            Dispose()
            Throw
        End Try
        App.Configuration = New AppConfig With {.SQLGalaxyTRACKLocalDataSource = "127.0.0.1," & sqlPort, .PacketsToSend = 2}
        Dim shown As New ManualResetEventSlim(False)
        mUiThread = New Thread(Sub()
                                   Form = New frmMain()
                                   AddHandler Form.Shown, Sub() shown.Set()
                                   Application.Run(Form)
                               End Sub)
        mUiThread.SetApartmentState(ApartmentState.STA)
        mUiThread.IsBackground = True
        mUiThread.Start()
        Assert.True(shown.Wait(30000), "main window did not open")
    End Sub

    ''' <summary>Runs f on the window's thread.</summary>
    Public Function OnUi(Of T)(f As Func(Of T)) As T
        Return CType(Form.Invoke(f), T)
    End Function

    Public Function Control(name As String) As Control
        Return OnUi(Function() Form.Controls.Find(name, True)(0))
    End Function

    Public Function Text(name As String) As String
        Return OnUi(Function() Form.Controls.Find(name, True)(0).Text)
    End Function

    ''' <summary>Clicks the button without waiting: a click may open a modal box.</summary>
    Public Sub Click(name As String)
        Form.BeginInvoke(New Action(Sub() CType(Form.Controls.Find(name, True)(0), Button).PerformClick()))
    End Sub

    ''' <summary>A private field of the form, e.g. its system manager.</summary>
    Public Function FormField(name As String) As Object
        Return NonPublic(Form, name)
    End Function

    Public Shared Function NonPublic(owner As Object, name As String) As Object
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).GetValue(owner)
    End Function

    Public ReadOnly Property Manager As clsSystemManager
        Get
            Return CType(FormField("SystemMgr"), clsSystemManager)
        End Get
    End Property

    ''' <summary>Waits until cond holds; False after the timeout.</summary>
    Public Shared Function WaitFor(cond As Func(Of Boolean), Optional timeoutMs As Integer = 20000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do
            Try
                If cond() Then Return True
            Catch ex As Exception
            End Try
            If sw.ElapsedMilliseconds > timeoutMs Then Return False
            Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>Waits until the window's state label reads text.</summary>
    Public Sub WaitForState(text As String, Optional timeoutMs As Integer = 30000)
        Assert.True(WaitFor(Function() Me.Text("lblCurrentState") = text, timeoutMs), "state is " & Me.Text("lblCurrentState") & ", not " & text)
    End Sub

    ''' <summary>Answers the open message box (or other dialog) with the button given.</summary>
    Public Sub AnswerDialog(result As DialogResult)
        Assert.True(WaitFor(Function() OnUi(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f IsNot Form AndAlso f.Modal))), "no dialog opened")
        OnUi(Function()
                 Dim box As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f IsNot Form AndAlso f.Modal)
                 box.DialogResult = result
                 Return True
             End Function)
    End Sub

    ''' <summary>From Ready, opens a count with the window's button and waits for Cycle Counting.</summary>
    Public Sub OpenCount()
        WaitForState("Ready to Scan")
        Click("btnOpenCycleCnt")
        WaitForState("Cycle Counting")
    End Sub

    ''' <summary>Sends a device line (see stubs/Devices) and lets the program handle it.</summary>
    Public Sub Send(line As String, Optional settleMs As Integer = 1500)
        Devices.Send(line)
        Thread.Sleep(settleMs)
    End Sub

    ''' <summary>The texts of a pallet list (lvwL1 = level A ... lvwL5 = E).</summary>
    Public Function Pallets(list As String) As String()
        Return OnUi(Function() CType(Form.Controls.Find(list, True)(0), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text.Trim()).ToArray())
    End Function

    ''' <summary>The local detail row of a plate, or Nothing.</summary>
    Public Shared Function LocalRow(plate As String) As RenleTro.GalaxyTrack.Pridanor.Core.CycleCountDtl
        Dim d As RenleTro.GalaxyTrack.Pridanor.Core.CycleCountDtl = Nothing, err As String = ""
        Using cn As New System.Data.SqlClient.SqlConnection(Globals.GetConnectionString())
            Assert.True(DBManagerLocal.CheckConnection(cn))
            Assert.True(DBManagerLocal._CycleCountDtl_GetByLicensePlate(cn.CreateCommand(), plate, d, err))
        End Using
        Return d
    End Function

    ''' <summary>The number of rows of a local table.</summary>
    Public Shared Function LocalCount(table As String) As Integer
        Using cn As New System.Data.SqlClient.SqlConnection(Globals.GetConnectionString())
            Assert.True(DBManagerLocal.CheckConnection(cn))
            Using cmd As New System.Data.SqlClient.SqlCommand("SELECT COUNT(*) FROM " & table, cn)
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>The Core service stand-in's saved state.</summary>
    Public Function ServiceState(element As String) As List(Of XElement)
        Dim doc As XDocument = XDocument.Load(Path.Combine(Folder, "CoreServiceState.xml"))
        Return doc.Descendants().Where(Function(e) e.Name.LocalName = element).ToList()
    End Function

    ''' <summary>A child value of a state element, by local name.</summary>
    Public Shared Function Field(e As XElement, name As String) As String
        Return e.Elements().First(Function(c) c.Name.LocalName = name).Value
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If Form IsNot Nothing AndAlso mUiThread.IsAlive Then Form.BeginInvoke(New Action(AddressOf Form.Close))
            mUiThread?.Join(30000)
        Finally
            For Each s As StandIn In StandIns
                s.Dispose()
            Next
        End Try
    End Sub

End Class

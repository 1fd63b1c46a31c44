Imports System.Diagnostics
Imports System.IO

''' <summary>Starts a stand-in program from stubs/ for a test and stops it again.</summary>
Public Class StandIn
    Implements IDisposable

    Private ReadOnly mProcess As Process
    Public ReadOnly Output As New System.Collections.Concurrent.ConcurrentQueue(Of String)
    ''' <summary>
    ''' Set by the first stdout line that starts with READY; the constructor blocks on it.
    ''' </summary>
    Private ReadOnly mReady As New Threading.ManualResetEventSlim(False)

    ''' <summary>The repository root: the folder holding the solution file.</summary>
    Public Shared ReadOnly Property RepoRoot As String
        Get
            ' The search walks up from the test binary's folder until it reaches one holding the
            ' solution file.
            Dim d As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(d, "PridanorCycleCount.slnx"))
                ' TrimEnd is needed because BaseDirectory ends with a separator; without it
                ' GetDirectoryName would return the same folder. For example, ".../net48/" becomes
                ' ".../Debug".
                d = Path.GetDirectoryName(d.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return d
        End Get
    End Property

    ''' <summary>The built exe of stubs/name (Release or Debug).</summary>
    Public Shared Function ExePath(name As String) As String
        ' Release is tried first, so it wins when both builds exist.
        For Each config As String In {"Release", "Debug"}
            Dim p As String = Path.Combine(RepoRoot, "stubs", name, "bin", config, "net48", name & ".exe")
            If File.Exists(p) Then Return p
        Next
        Throw New FileNotFoundException("Build the solution first: stand-in not built", name)
    End Function

    ''' <summary>Starts stubs/name with the arguments and waits for its READY line.</summary>
    Public Sub New(name As String, ParamArray args() As String)
        ' The exe path is quoted so that spaces in it survive. Redirection needs UseShellExecute
        ' False, and it lets Send write input and the handlers read output.
        Dim psi As New ProcessStartInfo("mono", """" & ExePath(name) & """ " & String.Join(" ", args)) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
        mProcess = Process.Start(psi)
        ' Handlers are attached before BeginOutputReadLine so no line is missed. A Nothing Data
        ' marks the end of the stream.
        AddHandler mProcess.OutputDataReceived, Sub(s, e)
                                                    If e.Data Is Nothing Then Return
                                                    Output.Enqueue(e.Data)
                                                    If e.Data.StartsWith("READY") Then mReady.Set()
                                                End Sub
        AddHandler mProcess.ErrorDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Output.Enqueue(e.Data)
        mProcess.BeginOutputReadLine()
        mProcess.BeginErrorReadLine()
        ' On a 30-second timeout the process is stopped and the exception carries all output
        ' collected so far.
        If Not mReady.Wait(30000) Then
            Dispose()
            Throw New TimeoutException(name & " did not get ready: " & String.Join(Environment.NewLine, Output))
        End If
    End Sub

    ''' <summary>Sends one line to the stand-in's standard input.</summary>
    Public Sub Send(line As String)
        mProcess.StandardInput.WriteLine(line)
        mProcess.StandardInput.Flush()
    End Sub

    ''' <summary>A free TCP port on the loopback address.</summary>
    Public Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If Not mProcess.HasExited Then mProcess.Kill()
            mProcess.WaitForExit(5000)
        Catch ex As InvalidOperationException
        End Try
    End Sub

End Class

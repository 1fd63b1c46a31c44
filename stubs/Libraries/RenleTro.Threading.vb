' Stand-in for the outside library RenleTro.Threading (not available here): a worker thread with a
' manual-reset shutdown event.
Imports System.Threading
Imports RenleTro.Logger

Namespace RenleTro.Threading

    Public MustInherit Class ThreadManager

        Private mThread As Thread

        ''' <summary>Set by Shutdown; stays set until the next Start.</summary>
        Protected ReadOnly ShutdownEvent As New ManualResetEvent(False)

        Protected Sub New()
        End Sub

        Public MustOverride ReadOnly Property Name As String

        Protected MustOverride Sub ThreadMain()

        Public ReadOnly Property IsRunning As Boolean
            Get
                Dim t As Thread = mThread
                Return t IsNot Nothing AndAlso t.IsAlive
            End Get
        End Property

        Public Sub Start()
            If IsRunning Then Return
            ShutdownEvent.Reset()
            mThread = New Thread(AddressOf Run) With {.IsBackground = True, .Name = Name}
            mThread.Start()
        End Sub

        Private Sub Run()
            Try
                ThreadMain()
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Exception, "{0}: worker thread ended: {1}", Name, ex)
            End Try
        End Sub

        Public Sub Shutdown()
            ShutdownEvent.Set()
        End Sub

        ''' <summary>Signals shutdown and waits up to ms for the thread to end; from the worker itself it only signals.</summary>
        Public Sub ShutdownWithWait(ms As Integer)
            Shutdown()
            Dim t As Thread = mThread
            If t IsNot Nothing AndAlso t IsNot Thread.CurrentThread Then t.Join(ms)
        End Sub

    End Class

End Namespace

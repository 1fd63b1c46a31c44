''' <summary>Process-wide facts the program asks about.</summary>
Public NotInheritable Class ApplicationHelper

    ''' <summary>True while a debugger is attached to this process.</summary>
    Public Shared ReadOnly Property IsDebuggerAttached As Boolean
        Get
            Return Debugger.IsAttached
        End Get
    End Property

End Class

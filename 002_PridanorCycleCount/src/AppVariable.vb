''' <summary>
''' Switches shared by the whole program.
''' </summary>
Public Module AppVariable
    ''' <summary>
    ''' When True, the system manager skips every state entry action.
    ''' </summary>
    Public EnableStateEvents As Boolean = False
End Module

' Callback target for service events; its placeholder handler does nothing.
Imports System.ServiceModel
Public Class CoreCallbackHandler
    Implements ICoreServiceEvents

    Public Sub placeholder() Implements ICoreServiceEvents.placeholder

    End Sub
End Class

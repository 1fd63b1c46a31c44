' Debounces presence for ten slots: a True reading is held as pending, and it is only committed
' and reported once that slot's timer runs ProductPresent_Seconds without being cancelled. A False
' reading is committed and reported at once and stops the timer. Callers feed readings through
' SetTempProdPresent and read committed state through Present, cProductPresent or GetProdPresent,
' while listeners get ProdtPresentIsPresent with the slot and value. TagPresent holds committed
' state and TempProdPresent the pending state, both shared between the caller's thread and the
' timer callbacks, which System.Timers.Timer runs on thread-pool threads. Shutdown is meant to
' come last, stopping and disposing the timers.
Imports System.Timers
Imports RenleTro.Logger
Public Class clsProductPresent

    'there is an issue with the impinj hub losing connection.
    'When the connection is lost *Paused() is triggered and 
    'the TAG.PRESENT all return FALSE then when connection 
    'is re-established *resumed() is triggered and 
    'TagPresent.Present(tag.ant) = TRUE. Since this is a 
    'not a true read time out condition an ERROR is generated 
    'in RTM. So we can keep it from occurring we will add a 
    'time in *Resumed() to wait before setting 
    'TagPresent.Present(tag.ant) to TRUE

    Event ProdtPresentIsPresent(ProductPresent As clsProductPresent, Input As Integer, IsPresent As Boolean)

    ''' <summary>
    ''' Committed presence per slot, indexes 0 to 9; this is what the readers and the event report.
    ''' </summary>
    Private TagPresent(9) As Boolean
    ''' <summary>
    ''' Pending value per slot, copied into TagPresent when that slot's timer elapses.
    ''' </summary>
    Private TempProdPresent(9) As Boolean
    ''' <summary>
    ''' One timer per slot; each is created disabled and only runs while a True reading is pending
    ''' or after EnableTimer arms it.
    ''' </summary>
    Private tmrProductPresent00 As Timers.Timer
    Private tmrProductPresent01 As Timers.Timer
    Private tmrProductPresent02 As Timers.Timer
    Private tmrProductPresent03 As Timers.Timer
    Private tmrProductPresent04 As Timers.Timer
    Private tmrProductPresent05 As Timers.Timer
    Private tmrProductPresent06 As Timers.Timer
    Private tmrProductPresent07 As Timers.Timer
    Private tmrProductPresent08 As Timers.Timer
    Private tmrProductPresent09 As Timers.Timer

    ''' <summary>Slots 0 to 9; Reader3_Antenna_N_Sensor is slot 5 + N.</summary>
    Public Const cAntCount As Integer = 10

    ''' <summary>
    ''' Creates the ten timers with an interval of ProductPresent_Seconds and wires their Elapsed
    ''' handlers.
    ''' </summary>
    Public Sub New()
        ' Configuration is in seconds and the timer takes milliseconds, e.g. 2 becomes 2000; a
        ' value of zero or less would make the Timer constructor throw.
        Dim ms As Double = App.Configuration.ProductPresent_Seconds * 1000
        tmrProductPresent00 = New Timers.Timer(ms) : AddHandler tmrProductPresent00.Elapsed, AddressOf tmrProductPresent00_Elapsed
        tmrProductPresent01 = New Timers.Timer(ms) : AddHandler tmrProductPresent01.Elapsed, AddressOf tmrProductPresent01_Elapsed
        tmrProductPresent02 = New Timers.Timer(ms) : AddHandler tmrProductPresent02.Elapsed, AddressOf tmrProductPresent02_Elapsed
        tmrProductPresent03 = New Timers.Timer(ms) : AddHandler tmrProductPresent03.Elapsed, AddressOf tmrProductPresent03_Elapsed
        tmrProductPresent04 = New Timers.Timer(ms) : AddHandler tmrProductPresent04.Elapsed, AddressOf tmrProductPresent04_Elapsed
        tmrProductPresent05 = New Timers.Timer(ms) : AddHandler tmrProductPresent05.Elapsed, AddressOf tmrProductPresent05_Elapsed
        tmrProductPresent06 = New Timers.Timer(ms) : AddHandler tmrProductPresent06.Elapsed, AddressOf tmrProductPresent06_Elapsed
        tmrProductPresent07 = New Timers.Timer(ms) : AddHandler tmrProductPresent07.Elapsed, AddressOf tmrProductPresent07_Elapsed
        tmrProductPresent08 = New Timers.Timer(ms) : AddHandler tmrProductPresent08.Elapsed, AddressOf tmrProductPresent08_Elapsed
        tmrProductPresent09 = New Timers.Timer(ms) : AddHandler tmrProductPresent09.Elapsed, AddressOf tmrProductPresent09_Elapsed
    End Sub

    ''' <summary>
    ''' In a DEBUG build this returns at once and the timers are left as they are.
    ''' </summary>
    Public Sub Shutdown()
#If DEBUG Then
        Return
#End If
        ' Each timer is disabled before it is disposed, so no further Elapsed is scheduled.
        tmrProductPresent00.Enabled = False
        tmrProductPresent00.Dispose()
        tmrProductPresent01.Enabled = False
        tmrProductPresent01.Dispose()
        tmrProductPresent02.Enabled = False
        tmrProductPresent02.Dispose()
        tmrProductPresent03.Enabled = False
        tmrProductPresent03.Dispose()
        tmrProductPresent04.Enabled = False
        tmrProductPresent04.Dispose()
        tmrProductPresent05.Enabled = False
        tmrProductPresent05.Dispose()
        tmrProductPresent06.Enabled = False
        tmrProductPresent06.Dispose()
        tmrProductPresent07.Enabled = False
        tmrProductPresent07.Dispose()
        tmrProductPresent08.Enabled = False
        tmrProductPresent08.Dispose()
        tmrProductPresent09.Enabled = False
        tmrProductPresent09.Dispose()
    End Sub


    ''' <summary>
    ''' Default property, so instance(n) reads slot n; setting it writes committed state directly,
    ''' bypassing the timers and raising no event. An index outside 0 to 9 throws.
    ''' </summary>
    Default Public Property Present(Ant As Integer) As Boolean
        Get
            Return TagPresent(Ant)
        End Get
        Set(value As Boolean)
            TagPresent(Ant) = value
        End Set
    End Property

    ''' <summary>
    ''' In a DEBUG build this returns at once, so presence is never updated or reported there.
    ''' </summary>
    Public Sub SetTempProdPresent(Ant As Integer, IsPresent As Boolean)
#If DEBUG Then
        Return
#End If
        Try
            AppLogger.LogMsg(LogLevel.Debug, "SetTempProdPresent() : ", {Ant.ToString(), IsPresent.ToString()})
            ' Slots at or above cAntCount are ignored. A negative slot matches no case and then
            ' throws on the array, which the Catch logs.
            If Ant < cAntCount Then
                Select Case Ant
                    ' True starts the debounce timer and False stops it, so a drop before the
                    ' interval ends cancels the pending gain.
                    Case 0 : tmrProductPresent00.Enabled = IsPresent
                    Case 1 : tmrProductPresent01.Enabled = IsPresent
                    Case 2 : tmrProductPresent02.Enabled = IsPresent
                    Case 3 : tmrProductPresent03.Enabled = IsPresent
                    Case 4 : tmrProductPresent04.Enabled = IsPresent
                    Case 5 : tmrProductPresent05.Enabled = IsPresent
                    Case 6 : tmrProductPresent06.Enabled = IsPresent
                    Case 7 : tmrProductPresent07.Enabled = IsPresent
                    Case 8 : tmrProductPresent08.Enabled = IsPresent
                    Case 9 : tmrProductPresent09.Enabled = IsPresent
                End Select
                ' A gain is only stored as pending here; TagPresent and the event wait for the
                ' Elapsed handler.
                If IsPresent Then
                    TempProdPresent(Ant) = IsPresent
                Else
                    ' The pending value is cleared too, so a timer already elapsing reports the
                    ' loss rather than a stale gain. This is set before raising the event so
                    ' handlers that read Present see the new value.
                    TempProdPresent(Ant) = IsPresent
                    TagPresent(Ant) = IsPresent
                    RaiseEvent ProdtPresentIsPresent(Me, Ant, IsPresent)
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "clsProductPresent.sETTempProdPresent() : ", {"EXCEPTION : ", ex.Message & " INNER EXCEPTION : " & ex.ToString})
        End Try
    End Sub

    ''' <summary>
    ''' Read-only view of the same committed state as Present.
    ''' </summary>
    Public ReadOnly Property cProductPresent(Ant As Integer) As Boolean
        Get
            Return TagPresent(Ant)
        End Get
    End Property

    Public Function GetProdPresent(code As PresentCode) As Boolean
        ' The enum value is the slot itself, so Reader3_Antenna_1_Sensor reads slot 6.
        Return TagPresent(code)
    End Function

    ''' <summary>
    ''' Arms a slot's timer without touching the pending value, so when it elapses the slot commits
    ''' and reports whatever TempProdPresent holds, True or False. Out-of-range slots are ignored.
    ''' </summary>
    Public Sub EnableTimer(Ant As Integer)
        Select Case Ant
            Case 0 : tmrProductPresent00.Enabled = True
            Case 1 : tmrProductPresent01.Enabled = True
            Case 2 : tmrProductPresent02.Enabled = True
            Case 3 : tmrProductPresent03.Enabled = True
            Case 4 : tmrProductPresent04.Enabled = True
            Case 5 : tmrProductPresent05.Enabled = True
            Case 6 : tmrProductPresent06.Enabled = True
            Case 7 : tmrProductPresent07.Enabled = True
            Case 8 : tmrProductPresent08.Enabled = True
            Case 9 : tmrProductPresent09.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Cancels a pending commit for the slot and leaves both stored values as they are;
    ''' out-of-range slots are ignored.
    ''' </summary>
    Public Sub DisableTimer(Ant As Integer)
        Select Case Ant
            Case 0 : tmrProductPresent00.Enabled = False
            Case 1 : tmrProductPresent01.Enabled = False
            Case 2 : tmrProductPresent02.Enabled = False
            Case 3 : tmrProductPresent03.Enabled = False
            Case 4 : tmrProductPresent04.Enabled = False
            Case 5 : tmrProductPresent05.Enabled = False
            Case 6 : tmrProductPresent06.Enabled = False
            Case 7 : tmrProductPresent07.Enabled = False
            Case 8 : tmrProductPresent08.Enabled = False
            Case 9 : tmrProductPresent09.Enabled = False
        End Select
    End Sub

    Private Sub tmrProductPresent00_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        ' Disabling first makes each arming fire once, since the timer would otherwise repeat at
        ' its interval. The pending value is then committed and the same value raised, on a
        ' thread-pool thread. The handlers for slots 1 to 9 below follow the same steps.
        tmrProductPresent00.Enabled = False
        TagPresent(0) = TempProdPresent(0)
        RaiseEvent ProdtPresentIsPresent(Me, 0, TempProdPresent(0))
    End Sub
    Private Sub tmrProductPresent01_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent01.Enabled = False
        TagPresent(1) = TempProdPresent(1)
        RaiseEvent ProdtPresentIsPresent(Me, 1, TempProdPresent(1))
    End Sub
    Private Sub tmrProductPresent02_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent02.Enabled = False
        TagPresent(2) = TempProdPresent(2)
        RaiseEvent ProdtPresentIsPresent(Me, 2, TempProdPresent(2))
    End Sub
    Private Sub tmrProductPresent03_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent03.Enabled = False
        TagPresent(3) = TempProdPresent(3)
        RaiseEvent ProdtPresentIsPresent(Me, 3, TempProdPresent(3))
    End Sub
    Private Sub tmrProductPresent04_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent04.Enabled = False
        TagPresent(4) = TempProdPresent(4)
        RaiseEvent ProdtPresentIsPresent(Me, 4, TempProdPresent(4))
    End Sub
    Private Sub tmrProductPresent05_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent05.Enabled = False
        TagPresent(5) = TempProdPresent(5)
        RaiseEvent ProdtPresentIsPresent(Me, 5, TempProdPresent(5))
    End Sub
    Private Sub tmrProductPresent06_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent06.Enabled = False
        TagPresent(6) = TempProdPresent(6)
        RaiseEvent ProdtPresentIsPresent(Me, 6, TempProdPresent(6))
    End Sub
    Private Sub tmrProductPresent07_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent07.Enabled = False
        TagPresent(7) = TempProdPresent(7)
        RaiseEvent ProdtPresentIsPresent(Me, 7, TempProdPresent(7))
    End Sub
    Private Sub tmrProductPresent08_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent08.Enabled = False
        TagPresent(8) = TempProdPresent(8)
        RaiseEvent ProdtPresentIsPresent(Me, 8, TempProdPresent(8))
    End Sub
    Private Sub tmrProductPresent09_Elapsed(sender As Timers.Timer, e As ElapsedEventArgs)
        tmrProductPresent09.Enabled = False
        TagPresent(9) = TempProdPresent(9)
        RaiseEvent ProdtPresentIsPresent(Me, 9, TempProdPresent(9))
    End Sub

End Class

''' <summary>The clsProductPresent slots of reader 3's antenna sensors.</summary>
Public Enum PresentCode
    Reader3_Antenna_1_Sensor = 6
    Reader3_Antenna_2_Sensor = 7
    Reader3_Antenna_3_Sensor = 8
    Reader3_Antenna_4_Sensor = 9
End Enum

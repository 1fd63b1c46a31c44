' Tracks pallet RFID reads in a Hashtable keyed by tag ID and keeps the strongest signal seen for
' each tag. A background sweep run through ThreadManager drops entries that have not been read for
' Remove_TimeOut ms. ThreadMain wakes every WakeupInterval ms to do this, and stops when
' ShutdownEvent is set. AddTag, MarkTagBad, Clear and the sweep all lock the same table, so reads
' and expiry never interleave. On shutdown the table is set to Nothing, so the public members work
' only while the thread has not finished.
Imports RenleTro.Threading
Imports RenleTro.Logger
Imports System
Imports System.Threading

Public Class PalletTagManager
    Inherits ThreadManager

    ''' <summary>
    ''' One cached read per tag, changed in place under the cache lock by AddTag and MarkTagBad.
    ''' </summary>
    Public Class TagData
        Public Timestamp As DateTime
        Public DuplicateTime As DateTime
        Public TagId As String
        Public Status As PalletTagManager.TagStatus
        ''' <summary>
        ''' Starts True and is cleared only by MarkTagBad, so a bad tag stays bad until its entry is
        ''' swept and added again.
        ''' </summary>
        Public GoodTag As Boolean
        ''' <summary>
        ''' Holds the highest signal strength seen for this tag, because AddTag only ever raises it.
        ''' </summary>
        Public RSSI As Integer

        Public Sub New(ByVal Tag_Id As String, ByVal PltRSSI As Integer)
            TagId = Tag_Id
            Timestamp = DateTime.Now
            DuplicateTime = Timestamp
            Status = PalletTagManager.TagStatus.[New]
            GoodTag = True
            RSSI = PltRSSI
        End Sub
    End Class

    ' Used to hold the tag reads.
    Private tPalletTagCache As Hashtable
    ''' <summary>
    ''' This is only the initial capacity; the table grows past 300 entries as needed.
    ''' </summary>
    Private Const CACHE_CAPACITY As Integer = 300
    Private Const NO_SHIFT As Integer = 0
    Private Const TAG_TIMEOUT As Integer = 20000 'milliseconds
    Private Const DEFAULT_DUP_REPORT_TIME As Integer = 20000
    Private Const WAKEUP_INTERVAL As Integer = 5000 'milliseconds
    ''' <summary>
    ''' Milliseconds after the last read (Timestamp) before the sweep drops an entry. Each pass
    ''' reads this value again, so a change takes effect on the next pass.
    ''' </summary>
    Public Remove_TimeOut As Integer
    Public Dup_Report_Time As Integer
    ''' <summary>
    ''' This is the sweep period, so an entry lasts between Remove_TimeOut and Remove_TimeOut +
    ''' WakeupInterval after its last read. With the defaults it is removed 20 to 25 s after that
    ''' read.
    ''' </summary>
    Public WakeupInterval As Integer

    ''' <summary>
    ''' AddTag returns New for a first read, Better for a stronger one and Duplicate otherwise.
    ''' </summary>
    Public Enum TagStatus
        [New] = 0
        Better = 1
        Duplicate = 2
        ReRead = 3

    End Enum


    ''' <summary>
    ''' Uses the default timings: 20000 ms removal, 20000 ms duplicate report and a 5000 ms sweep.
    ''' </summary>
    Public Sub New(ByVal ProductionCount As UInteger)
        MyBase.New()
        Me.tPalletTagCache = New Hashtable(CACHE_CAPACITY)
        Me.Remove_TimeOut = TAG_TIMEOUT
        Me.Dup_Report_Time = DEFAULT_DUP_REPORT_TIME
        Me.WakeupInterval = WAKEUP_INTERVAL
    End Sub

    Public Sub New(ByVal RemoveTO As Integer, ByVal DupRptTime As Integer, ByVal Wakeup As Integer)
        MyBase.New()
        Me.tPalletTagCache = New Hashtable(CACHE_CAPACITY)
        Me.Remove_TimeOut = RemoveTO
        Me.Dup_Report_Time = DupRptTime
        ' Wakeup / 4 is a Double and CInt rounds it half to even. For example, 20000 gives a 5000
        ' ms sweep and 10 gives 2.
        Me.WakeupInterval = CInt(Wakeup / 4)
    End Sub


    Public Overrides ReadOnly Property Name() As String
        Get
            Return "PalletTagManager"
        End Get
    End Property


    Protected Overrides Sub ThreadMain()
        ' The shutdown event is the only handle, so WaitAny returns 0 on shutdown and WaitTimeout
        ' after each idle interval.
        Dim WaitList As WaitHandle() = New WaitHandle() {Me.ShutdownEvent}
        Dim shutdownEventSignaled As Boolean = False
        Dim waitResult As Integer = -1
        Dim nowTime As DateTime
        Dim removeItems As ArrayList

        removeItems = New ArrayList()

        Do Until shutdownEventSignaled
            Try
                waitResult = WaitHandle.WaitAny(WaitList, WakeupInterval, False)

                Select Case waitResult
                    Case 0
                        shutdownEventSignaled = True
                    Case WaitHandle.WaitTimeout

                        nowTime = DateTime.Now
                        removeItems.Clear()
                        SyncLock Me.tPalletTagCache
                            Dim EntryEnumerator As IDictionaryEnumerator = Me.tPalletTagCache.GetEnumerator()

                            Do While EntryEnumerator.MoveNext()
                                Dim Entry As DictionaryEntry = CType(EntryEnumerator.Current, DictionaryEntry)
                                Dim TagSt As PalletTagManager.TagData = CType(Entry.Value, PalletTagManager.TagData)
                                ' An entry expires once now >= Timestamp + Remove_TimeOut. A tag
                                ' last read at t is removed on the first pass at or after t + 20
                                ' s, and a tag read more often than that never expires.
                                If TagSt IsNot Nothing AndAlso nowTime.CompareTo(TagSt.Timestamp.AddMilliseconds(Me.Remove_TimeOut)) >= 0 Then
                                    removeItems.Add(Entry.Key)
                                    AppLogger.LogMsg(LogLevel.Info, "Removing Pallet with Tag ID: {0}", TagSt.TagId)
                                End If
                            Loop

                            ' Keys are removed only after enumeration ends, because changing a
                            ' Hashtable while enumerating it invalidates the enumerator.
                            For Each key As String In removeItems
                                Me.tPalletTagCache.Remove(key)
                            Next
                        End SyncLock
                End Select
            Catch ex As Exception
                ' The exception is logged and the loop continues, so one failed pass does not stop
                ' later sweeps.
                AppLogger.LogMsg(LogLevel.Warning, "PalletTagManager.ThreadMain Exception: {0}", ex.Message)
            End Try
        Loop

        If removeItems IsNot Nothing Then
            removeItems = Nothing
        End If

        If Me.tPalletTagCache IsNot Nothing Then
            Me.tPalletTagCache = Nothing
        End If

        Return
    End Sub

    Public Sub Clear()
        SyncLock Me.tPalletTagCache
            Me.tPalletTagCache.Clear()
        End SyncLock
    End Sub

    Public ReadOnly Property TagManagerCount() As Integer
        Get
            ' Reads the count without taking the lock.
            Return Me.tPalletTagCache.Count
        End Get
    End Property

    ''' <summary>
    ''' For a known tag, a strictly stronger RSSI stores the new value, refreshes both times and
    ''' returns Better. Otherwise only Timestamp is refreshed, which keeps the entry alive, and it
    ''' returns Duplicate. For example, with 50 cached, a read of 60 returns Better, and a second
    ''' read of 60 returns Duplicate. Neither path resets GoodTag.
    ''' </summary>
    Public Function AddTag(ByVal TagId As String, ByVal PltRSSI As Integer) As TagStatus
        SyncLock Me.tPalletTagCache
            If Me.tPalletTagCache.Contains(TagId) Then
                Dim nowTime As DateTime = DateTime.Now
                Dim TData As PalletTagManager.TagData = CType(Me.tPalletTagCache(TagId), PalletTagManager.TagData)

                If TData.RSSI < PltRSSI Then
                    TData.RSSI = PltRSSI
                    TData.DuplicateTime = nowTime
                    TData.Timestamp = nowTime
                    TData.Status = TagStatus.Better
                Else
                    TData.Timestamp = nowTime
                    TData.Status = TagStatus.Duplicate
                End If

                Return TData.Status
            Else
                AppLogger.LogMsg(LogLevel.Info, "New Pallet added to PalletTagManager")
                ' Add cannot hit an existing key because the Contains check runs inside the same
                ' lock.
                Me.tPalletTagCache.Add(TagId, New PalletTagManager.TagData(TagId, PltRSSI))
                Return TagStatus.[New]
            End If
        End SyncLock
    End Function

    ' This function is used to mark a tag that has already been identified as bad, so that the pallet tag manager
    ' does not end up awarding false pallets. At this point, there is no means to count the number of inventory
    ' items in a pallet based upon RFID.
    Public Sub MarkTagBad(ByVal TagId As String)
        ' An unknown or already swept ID is ignored. The entry is flagged, not removed, so it
        ' still expires on schedule.
        SyncLock Me.tPalletTagCache
            If Me.tPalletTagCache.Contains(TagId) Then
                Dim TData As PalletTagManager.TagData = CType(Me.tPalletTagCache(TagId), PalletTagManager.TagData)

                TData.GoodTag = False
            End If
        End SyncLock

    End Sub


End Class

Imports RenleTro.Threading
Imports RenleTro.Logger
Imports System
Imports System.Threading
Imports GalaxyTrack.Pridanor.TagStructure
Imports System.Collections.Concurrent

''' <summary>
''' Counts distinct tag reads and classifies repeats. The cache Hashtable doubles as the lock for
''' every change to the cache and to the production count.
''' </summary>
Public Class TagManager
    Inherits ThreadManager

    ''' <summary>
    ''' One cached read. Timestamp marks when the entry's life began and drives expiry.
    ''' DuplicateTime marks the last Duplicate report.
    ''' </summary>
    Public Class TagData
        Public Timestamp As DateTime
        Public DuplicateTime As DateTime
        Public TagId As String
        Public Status As TagManager.TagStatus
        Public GoodTag As Boolean

        Public Sub New(ByVal Tag_Id As String)
            TagId = Tag_Id
            Timestamp = DateTime.Now
            DuplicateTime = Timestamp
            Status = TagManager.TagStatus.[New]
            GoodTag = True
        End Sub
    End Class

    ' Used to hold the tag reads.
    Private tTagCache As Hashtable

    Private mProductionCount As UInteger

    Private Const CACHE_CAPACITY As Integer = 300
    Private Const NO_SHIFT As Integer = 0
    Private Const TAG_TIMEOUT As Integer = 20000 'milliseconds
    Private Const DEFAULT_DUP_REPORT_TIME As Integer = 20000
    Private Const WAKEUP_INTERVAL As Integer = 5000 'milliseconds
    Public Remove_TimeOut As Integer
    Public Dup_Report_Time As Integer
    Public WakeupInterval As Integer


    Public Enum TagStatus
        [New] = 0
        Duplicate = 1
        ReRead = 2
    End Enum

    Public Sub New(ByVal ProductionCount As UInteger)
        MyBase.New()
        mProductionCount = ProductionCount
        ' CACHE_CAPACITY is only the initial capacity; the table grows past 300 entries as needed.
        Me.tTagCache = New Hashtable(CACHE_CAPACITY)
        Me.Remove_TimeOut = TAG_TIMEOUT
        Me.Dup_Report_Time = DEFAULT_DUP_REPORT_TIME
        Me.WakeupInterval = WAKEUP_INTERVAL

    End Sub

    Public Sub New(ByVal ProductionCount As UInteger, ByVal RemoveTO As Integer, ByVal DupRptTime As Integer, ByVal Wakeup As Integer)
        MyBase.New()
        mProductionCount = ProductionCount
        Me.tTagCache = New Hashtable(CACHE_CAPACITY)
        Me.Remove_TimeOut = RemoveTO
        Me.Dup_Report_Time = DupRptTime
        ' Uses a quarter of the given interval, so Wakeup 20000 gives a 5000 ms sweep. CInt rounds
        ' halves to even, so 10 gives 2.
        Me.WakeupInterval = CInt(Wakeup / 4)

    End Sub

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "TagManager"
        End Get
    End Property


    Protected Overrides Sub ThreadMain()
        Dim WaitList As WaitHandle() = New WaitHandle() {Me.ShutdownEvent}
        Dim shutdownEventSignaled As Boolean = False
        Dim waitResult As Integer = -1
        Dim nowTime As DateTime
        Dim removeItems As ArrayList

        removeItems = New ArrayList()

        Do Until shutdownEventSignaled
            Try
                ' Index 0 is the shutdown event; a timeout means it is time to sweep.
                waitResult = WaitHandle.WaitAny(WaitList, WakeupInterval, False)

                Select Case waitResult
                    Case 0
                        shutdownEventSignaled = True
                    Case WaitHandle.WaitTimeout

                        nowTime = DateTime.Now
                        removeItems.Clear()
                        SyncLock Me.tTagCache
                            Dim EntryEnumerator As IDictionaryEnumerator = Me.tTagCache.GetEnumerator()

                            Do While EntryEnumerator.MoveNext()
                                Dim Entry As DictionaryEntry = CType(EntryEnumerator.Current, DictionaryEntry)
                                Dim TagSt As TagManager.TagData = CType(Entry.Value, TagManager.TagData)
                                ' An entry can outlive Remove_TimeOut by up to one WakeupInterval,
                                ' e.g. 20000 + 5000 = 25000 ms with the defaults.
                                If TagSt IsNot Nothing AndAlso nowTime.CompareTo(TagSt.Timestamp.AddMilliseconds(Me.Remove_TimeOut)) >= 0 Then
                                    removeItems.Add(Entry.Key)
                                End If
                            Loop

                            ' Keys are removed after the enumeration ends, because changing a
                            ' Hashtable while enumerating it makes MoveNext throw.
                            For Each key As String In removeItems
                                Me.tTagCache.Remove(key)
                            Next
                        End SyncLock
                End Select
            Catch ex As Exception
                ' Logged and swallowed so one failed sweep does not end the thread.
                AppLogger.LogMsg(LogLevel.Warning, "TagManager.ThreadMain Exception: {0}", ex.Message)
            End Try
        Loop

        If removeItems IsNot Nothing Then
            removeItems = Nothing
        End If

        If Me.tTagCache IsNot Nothing Then
            Me.tTagCache = Nothing
        End If

        Return
    End Sub

    Public Sub Clear()
        SyncLock Me.tTagCache
            Me.mProductionCount = 0
            Me.tTagCache.Clear()
        End SyncLock
    End Sub


    Public ReadOnly Property ProductionCount() As UInteger
        Get
            Return Me.mProductionCount
        End Get
    End Property

    Public ReadOnly Property TagManagerCount() As Integer
        Get
            Return Me.tTagCache.Count
        End Get
    End Property

    Public Sub ResetProductionCounter()
        SyncLock Me.tTagCache
            Me.mProductionCount = 0
        End SyncLock
    End Sub

    Public Function AddTag(ByVal TagId As String) As TagStatus
        SyncLock Me.tTagCache
            If Me.tTagCache.Contains(TagId) Then
                Dim nowTime As DateTime = DateTime.Now
                Dim TData As TagManager.TagData = CType(Me.tTagCache(TagId), TagManager.TagData)
                ' Repeat reads do not move Timestamp, so an entry expires Remove_TimeOut after its
                ' first read however often it is seen. With Remove_TimeOut 20000 and
                ' Dup_Report_Time 5000: 0 s New, 3 s ReRead, 6 s Duplicate, 8 s ReRead, 12 s
                ' Duplicate.
                Dim tsTotal As Integer = nowTime.CompareTo(TData.Timestamp.AddMilliseconds(Me.Remove_TimeOut))
                Dim tsDup As Integer = nowTime.CompareTo(TData.DuplicateTime.AddMilliseconds(Me.Dup_Report_Time))

                ' With the equal defaults of 20000 ms this check always fires first, so Duplicate
                ' appears only when Dup_Report_Time is shorter. An expired entry not yet swept is
                ' reset to New here and, like a fresh insert, adds to the count.
                If tsTotal >= 0 Then
                    'tagId timed out, so give it the time stamp of new.
                    With TData
                        .Timestamp = nowTime
                        .DuplicateTime = nowTime
                        .Status = TagStatus.[New]
                        .GoodTag = True
                    End With
                    mProductionCount += 1UI
                Else
                    If tsDup >= 0 Then
                        With TData
                            .DuplicateTime = nowTime
                            .Status = TagStatus.Duplicate
                        End With
                    Else
                        With TData
                            .Status = TagStatus.ReRead
                        End With
                    End If
                End If

                Return TData.Status
            Else
                Me.tTagCache.Add(TagId, New TagManager.TagData(TagId))
                ' A first insert adds to the production count.
                mProductionCount += 1UI
                Return TagStatus.[New]
            End If
        End SyncLock
    End Function

    ' This function is used to mark a tag that has already been identified as bad, so that the pallet tag manager
    ' does not end up awarding false pallets. At this point, there is no means to count the number of inventory
    ' items in a pallet based upon RFID.
    Public Sub MarkTagBad(ByVal TagId As String)
        SyncLock Me.tTagCache
            If Me.tTagCache.Contains(TagId) Then
                Dim TData As TagManager.TagData = CType(Me.tTagCache(TagId), TagManager.TagData)

                ' Only a good tag still in the cache lowers the count, once; one already swept is
                ' ignored, and a count already reset to zero stays there.
                If TData.GoodTag AndAlso Me.mProductionCount > 0UI Then Me.mProductionCount -= 1UI
                TData.GoodTag = False
            End If
        End SyncLock

    End Sub


End Class

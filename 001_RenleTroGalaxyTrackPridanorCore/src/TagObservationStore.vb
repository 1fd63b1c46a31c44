Imports System.IO
Imports System.Runtime.Serialization

''' <summary>
''' Keeps observations on disk, one file each, named by a rising id, so they survive a restart.
''' GetNextObs always hands out the oldest stored observation; Delete removes it once sent.
''' All members are thread safe.
''' </summary>
Public Class TagObservationStore

    Private ReadOnly mDirectory As String
    Private ReadOnly mIds As New SortedSet(Of Integer)
    Private ReadOnly mSerializer As New DataContractSerializer(GetType(Observation))

    Public Sub New(ByVal directory As String)
        mDirectory = directory
        IO.Directory.CreateDirectory(mDirectory)
        ResetReadState()
    End Sub

    Private Function FileOf(ByVal id As Integer) As String
        Return Path.Combine(mDirectory, id.ToString("D10") & ".obs")
    End Function

    ''' <summary>
    ''' Reads the ids of the stored observations from the directory again.
    ''' </summary>
    Public Sub ResetReadState()
        SyncLock mIds
            mIds.Clear()
            For Each f As String In Directory.GetFiles(mDirectory, "*.obs")
                Dim id As Integer
                If Integer.TryParse(Path.GetFileNameWithoutExtension(f), id) Then mIds.Add(id)
            Next
        End SyncLock
    End Sub

    Public Function IsEmpty() As Boolean
        SyncLock mIds
            Return mIds.Count = 0
        End SyncLock
    End Function

    Public Sub EnqueueReading(ByVal obs As Observation)
        SyncLock mIds
            Dim id As Integer = If(mIds.Count = 0, 1, mIds.Max + 1)
            Using fs As New FileStream(FileOf(id), FileMode.Create)
                mSerializer.WriteObject(fs, obs)
            End Using
            mIds.Add(id)
        End SyncLock
    End Sub

    ''' <summary>
    ''' The oldest stored observation and its id; False when the store is empty.
    ''' </summary>
    Public Function GetNextObs(ByRef id As Integer, ByRef obs As Observation) As Boolean
        SyncLock mIds
            If mIds.Count = 0 Then Return False
            id = mIds.Min
            Using fs As New FileStream(FileOf(id), FileMode.Open, FileAccess.Read)
                obs = DirectCast(mSerializer.ReadObject(fs), Observation)
            End Using
            Return True
        End SyncLock
    End Function

    Public Sub Delete(ByVal id As Integer)
        SyncLock mIds
            File.Delete(FileOf(id))
            mIds.Remove(id)
        End SyncLock
    End Sub

End Class

' Stand-in for the outside library RenleTro.Utility (not available here): a bounded thread-safe queue
' and a file-name helper.
Imports System.IO
Imports System.Threading

Namespace RenleTro.Utility

    ''' <summary>Bounded FIFO queue; WaitDequeue is signalled while the queue holds an item.</summary>
    Public Class BlockingQueue(Of T)

        Private ReadOnly mItems As New Queue(Of T)
        Private ReadOnly mCapacity As Integer
        Private ReadOnly mAvailable As New ManualResetEvent(False)

        Public Sub New(capacity As Integer)
            mCapacity = capacity
        End Sub

        Public ReadOnly Property WaitDequeue As WaitHandle
            Get
                Return mAvailable
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                SyncLock mItems
                    Return mItems.Count
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return Count = 0
            End Get
        End Property

        Public ReadOnly Property IsFull As Boolean
            Get
                Return Count >= mCapacity
            End Get
        End Property

        ''' <summary>Adds an item; throws when the queue is full.</summary>
        Public Sub Enqueue(item As T)
            If Not TryEnqueue(item) Then Throw New InvalidOperationException("Queue is full")
        End Sub

        Public Function TryEnqueue(item As T) As Boolean
            SyncLock mItems
                If mItems.Count >= mCapacity Then Return False
                mItems.Enqueue(item)
                mAvailable.Set()
                Return True
            End SyncLock
        End Function

        ''' <summary>Takes the first item, waiting for one while the queue is empty.</summary>
        Public Function Dequeue() As T
            Do
                SyncLock mItems
                    If mItems.Count > 0 Then
                        Dim item As T = mItems.Dequeue()
                        If mItems.Count = 0 Then mAvailable.Reset()
                        Return item
                    End If
                End SyncLock
                mAvailable.WaitOne()
            Loop
        End Function

        ''' <summary>The first item without taking it, or Nothing when empty.</summary>
        Public Function Peek() As T
            SyncLock mItems
                If mItems.Count = 0 Then Return Nothing
                Return mItems.Peek()
            End SyncLock
        End Function

        Public Sub Clear()
            SyncLock mItems
                mItems.Clear()
                mAvailable.Reset()
            End SyncLock
        End Sub

    End Class

    Public NotInheritable Class Misc

        ''' <summary>Replaces each character that is not allowed in a file name.</summary>
        Public Shared Function RemoveIllegalCharsInFileName(name As String, replacement As String) As String
            Dim invalid As Char() = Path.GetInvalidFileNameChars().Concat({"\"c, "/"c, ":"c, "*"c, "?"c, """"c, "<"c, ">"c, "|"c}).ToArray()
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In name
                If invalid.Contains(c) Then sb.Append(replacement) Else sb.Append(c)
            Next
            Return sb.ToString()
        End Function

    End Class

End Namespace

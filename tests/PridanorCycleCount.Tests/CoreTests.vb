Imports System.IO
Imports RenleTro.GalaxyTrack.Pridanor.Core

''' <summary>The Core library's own rules: the observation store, the RAM queue and the disconnected replies.</summary>
Public Class CoreTests

    Private Shared Function NewObs(tag As String) As Observation
        Return New Observation With {.TagId = tag, .TimeStamp = Date.Now}
    End Function

    <Fact>
    Public Sub ObservationStoreKeepsEntriesAcrossInstancesAndDeletesOnlyAccepted()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "obs-" & Guid.NewGuid().ToString("N"))
        ' The store keeps its entries under dir, so a second instance on the same dir sees them.
        Dim store As New TagObservationStore(dir)
        store.EnqueueReading(NewObs("A"))
        store.EnqueueReading(NewObs("B"))

        Dim reopened As New TagObservationStore(dir)
        Dim id As Integer, obs As Observation = Nothing
        ' GetNextObs returns the oldest entry without removing it, and id names that entry for
        ' Delete.
        Assert.True(reopened.GetNextObs(id, obs))
        Assert.Equal("A", obs.TagId)
        ' Not deleted (not accepted): the same one comes back.
        Assert.True(reopened.GetNextObs(id, obs))
        Assert.Equal("A", obs.TagId)
        reopened.Delete(id)
        Assert.True(reopened.GetNextObs(id, obs))
        Assert.Equal("B", obs.TagId)
        reopened.Delete(id)
        Assert.True(reopened.IsEmpty())
        ' A fresh instance on the same dir is also empty, so each Delete reached the stored
        ' entries.
        Assert.True(New TagObservationStore(dir).IsEmpty())
    End Sub

    <Fact>
    Public Sub LogObservationRefusesOnceTheRamQueueIsFull()
        ' No endpoint by that name, so the control never connects and every observation stays in
        ' its RAM queue.
        Dim ctrl As New CoreClientControl("NoSuchEndpoint", "key")
        For i As Integer = 1 To 1000
            Assert.True(ctrl.LogObservation(NewObs(i.ToString())))
        Next
        ' 1000 observations fit; the 1001st is refused, so the queue holds at most 1000.
        Assert.False(ctrl.LogObservation(NewObs("1001")))
    End Sub

    <Fact>
    Public Sub DisconnectedCallsAnswerNotAuthorized()
        Dim ctrl As New CoreClientControl("NoSuchEndpoint", "key")
        Dim reply As AntennaMaster = Nothing
        ' With no connection, the call returns False and still fills reply, with NotAuthorized and
        ' the disconnected message.
        Assert.False(ctrl.GetAntennaMaster("01", reply))
        Assert.Equal(ErrorCode.NotAuthorized, reply.ErrCode)
        Assert.Equal("Core Service Disconnected", reply.ErrMsg)
    End Sub

End Class

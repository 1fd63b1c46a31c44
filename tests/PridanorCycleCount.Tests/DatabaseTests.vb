Imports System.Data.SqlClient
Imports System.IO
Imports Pridanor.CycleCount
Imports RenleTro.GalaxyTrack.Pridanor.Core

''' <summary>
''' Local database (issue 4): DBManagerLocal as clsSystemManager calls it (a new connection from the
''' settings, CheckConnection, one call), against the SqlServer stand-in on a new database file.
''' </summary>
Public Class DatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' A new database file for each test instance, because xUnit constructs the class anew for each
    ''' test.
    ''' </summary>
    Private ReadOnly mDbFile As String = Path.Combine(Path.GetTempPath(), "GalaxyTRACK-" & Guid.NewGuid().ToString("N") & ".db")
    Private ReadOnly mSql As StandIn
    ''' <summary>
    ''' DBManagerLocal writes its failure text here; the tests pass it as the assertion message.
    ''' </summary>
    Private mErr As String = ""

    Public Sub New()
        Dim port As Integer = StandIn.FreePort()
        App.Configuration = New AppConfig With {.SQLGalaxyTRACKLocalDataSource = "127.0.0.1," & port}
        mSql = New StandIn("SqlServer", port.ToString(), mDbFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mSql.Dispose()
        SqlConnection.ClearAllPools()
        File.Delete(mDbFile)
    End Sub

    ''' <summary>
    ''' Each job gets a fresh connection that must pass CheckConnection and a command made from it;
    ''' the connection is disposed once the job returns.
    ''' </summary>
    Private Shared Function Local(Of T)(job As Func(Of SqlCommand, T)) As T
        Using cn As New SqlConnection(Globals.GetConnectionString())
            Assert.True(DBManagerLocal.CheckConnection(cn))
            Return job(cn.CreateCommand())
        End Using
    End Function

    Private Function OpenCount(recId As Integer) As Boolean
        ' OpenDate is a whole-second value so it compares exactly; CloseDate and Comment are left
        ' unset.
        Dim m As New CycleCountMstr With {.RecId = recId, .OpenDate = New Date(2024, 3, 4, 5, 6, 7), .Status = "Open", .State = "EA", .LicensePlateCnt = 5, .TimeStamp = Now}
        ' AndAlso runs the insert only after the delete-all succeeded, so the new master is the
        ' only one stored.
        Return Local(Function(c) DBManagerLocal._CycleCountMstr_DeleteAll(c, mErr)) AndAlso Local(Function(c) DBManagerLocal._CycleCountMstr_Insert(c, m, mErr))
    End Function

    Private Function NewPlate(plate As String, masterKey As Integer) As Boolean
        ' As a first read stores it: the HighJump fields are left Nothing.
        Dim d As New CycleCountDtl With {.LicensePlate = plate, .HJ_CreateDate = New Date(1901, 1, 1), .RSSI = -60, .FirstSeen = Now, .LastSeen = Now,
                                         .TagId = "4C3030303132333435000000", .GT_Location = "A010102", .ExpectedLocation = "0", .Status = "Unknown", .TimeStamp = Now}
        ' masterKey ties the detail row to the master opened by OpenCount.
        Return Local(Function(c) DBManagerLocal._CycleCountDtl_Insert(c, d, masterKey, mErr))
    End Function

    Private Function ByPlate(plate As String) As CycleCountDtl
        Dim d As CycleCountDtl = Nothing
        ' The lookup succeeds even when no row matches, leaving d as Nothing; the earlier-count
        ' test relies on that.
        Assert.True(Local(Function(c) DBManagerLocal._CycleCountDtl_GetByLicensePlate(c, plate, d, mErr)))
        Return d
    End Function

    Private Function Changed(masterKey As Integer) As List(Of String)
        Dim list As List(Of CycleCountDtl) = Nothing
        ' Returns the master's rows that are due for upload; the tests show a row at "Seen" listed
        ' and one at "Sent" left out.
        Assert.True(Local(Function(c) DBManagerLocal._CycleCountDtl_GetByMstrKey_Changed(c, masterKey, list, mErr)))
        Return list.Select(Function(d) d.LicensePlate).ToList()
    End Function

    <Fact>
    Public Sub OpeningACountStoresTheMasterAndClearingEmptyTablesSucceeds()
        Assert.True(Local(Function(c) DBManagerLocal._CycleCountLocations_DeleteAll(c, mErr)))
        Assert.True(OpenCount(42), mErr)
        Dim list As List(Of CycleCountMstr) = Nothing
        Assert.True(Local(Function(c) DBManagerLocal._CycleCountMstr_GetAll(c, list, mErr)))
        Dim m As CycleCountMstr = Assert.Single(list)
        ' The unset CloseDate reads back as 1901-01-01 00:00:00 and the unset Comment as an empty
        ' string.
        Assert.Equal({"42", "2024-03-04 05:06:07", "1901-01-01 00:00:00", "Open", "EA", "5", ""},
                     {m.RecId.ToString(), m.OpenDate.ToString("yyyy-MM-dd HH:mm:ss"), m.CloseDate.ToString("yyyy-MM-dd HH:mm:ss"), m.Status, m.State, m.LicensePlateCnt.ToString(), m.Comment})
    End Sub

    <Fact>
    Public Sub APlateIsFoundUpdatedAndOfferedForUploadUntilSentAndCannotBeStoredTwice()
        Assert.True(OpenCount(42), mErr)
        Assert.True(NewPlate("00012345", 42), mErr)
        Dim d As CycleCountDtl = ByPlate("00012345")
        ' HJ_WarehouseId was stored as Nothing but reads back as an empty string.
        Assert.Equal({"42", "", "Unknown", "A010102"}, {d.CyclCntMstrId.ToString(), d.HJ_WarehouseId, d.Status, d.GT_Location})

        d.RSSI = -40 : d.Status = "Seen" : d.GT_Location = "A010103"
        Assert.True(Local(Function(c) DBManagerLocal._CycleCountDtl_UpdateByLicensePlate(c, d, mErr)), mErr)
        Assert.Equal({"-40", "Seen", "A010103"}, {ByPlate("00012345").RSSI.ToString(), ByPlate("00012345").Status, ByPlate("00012345").GT_Location})
        Assert.Equal({"00012345"}, Changed(42))

        d.Status = "Sent"
        Assert.True(Local(Function(c) DBManagerLocal._CycleCountDtl_UpdateByLicensePlate(c, d, mErr)), mErr)
        ' Once a row is set to "Sent" it is no longer offered for upload.
        Assert.Empty(Changed(42))

        mErr = ""
        ' A second insert of the same plate fails and leaves error text in mErr.
        Assert.False(NewPlate("00012345", 42))
        Assert.NotEmpty(mErr)
    End Sub

    <Fact>
    Public Sub APlateFromAnEarlierCountIsCountedAgainInTheNextCount()
        Assert.True(OpenCount(42), mErr)
        Assert.True(NewPlate("00012345", 42), mErr)
        ' Opening count 43 deletes every master, so plate 00012345's row from count 42 is no
        ' longer found.
        Assert.True(OpenCount(43), mErr)
        ' The earlier count's row is not the new count's: the plate is stored again and is uploaded.
        Assert.Null(ByPlate("00012345"))
        Assert.True(NewPlate("00012345", 43), mErr)
        ' The second insert of the plate succeeds under master 43.
        Assert.Equal(43, ByPlate("00012345").CyclCntMstrId)
        Assert.Equal({"00012345"}, Changed(43))
    End Sub

    <Fact>
    Public Sub LocationsAreUpsertedMarkedCountedByAisleAndBayAndCounted()
        ' Bay "01" comes twice; the upsert updates it rather than adding a row, so two bays
        ' remain.
        For Each bay As String In {"01", "02", "01"}
            Dim loc As New DBManagerLocal.CycleCountLocations With {.Warehouse = "PRI1", .Aisle = "A01", .Bay = bay, .CyclCntMstrId = 42, .Status = "Open", .TimeStamp = Now}
            Local(Function(c) DBManagerLocal._CycleCountLocations_Upsert(c, loc, mErr))
        Next
        Dim stats As DBManagerLocal.LocationCountStats = Nothing
        ' _CountStats takes no command; it opens its own connection.
        Assert.True(DBManagerLocal._CountStats(stats))
        Assert.Equal({0, 0}, {stats.AislesCounted, stats.BaysCounted})

        For Each bay As String In {"01", "02"}
            Dim cur As DBManagerLocal.CycleCountLocations = Nothing
            Assert.True(Local(Function(c) DBManagerLocal._CycleCountLocations_GetBy_AisleBay(c, "PRI1", "A01", bay, cur, mErr)))
            cur.Counted = True : cur.CountDate = Now
            Assert.True(Local(Function(c) DBManagerLocal._CycleCountLocations_UpdateByAisle_Bay(c, cur, mErr)), mErr)
            Assert.True(DBManagerLocal._CountStats(stats))
            ' Counting bay 01 gives (0, 1), and counting bay 02 gives (1, 2), since CInt("02") is
            ' 2; the aisle counts only once all its bays are counted.
            Assert.Equal({If(bay = "02", 1, 0), CInt(bay)}, {stats.AislesCounted, stats.BaysCounted})
        Next
        Dim all As List(Of DBManagerLocal.CycleCountLocations) = Nothing
        Assert.True(Local(Function(c) DBManagerLocal._CycleCountLocations_GetBy_All(c, all, mErr)))
        ' Sorted because the order GetBy_All returns is not part of the check.
        Assert.Equal({"01", "02"}, all.Select(Function(l) l.Bay).OrderBy(Function(b) b))
        ' Both start at -1, so a success must have written them.
        Dim aisles As Integer = -1, bays As Integer = -1
        Assert.True(DBManagerLocal._CycleCountLocationsCounted(aisles, bays))
        Assert.Equal({1, 2}, {aisles, bays})

        ' Without the database the counts are not reported as read.
        mSql.Dispose()
        SqlConnection.ClearAllPools()
        Assert.False(DBManagerLocal._CycleCountLocationsCounted(aisles, bays))
    End Sub

End Class

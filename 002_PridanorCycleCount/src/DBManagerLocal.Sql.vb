Imports System.Data.SqlClient

''' <summary>
''' The statements DBManagerLocal sends to the local GalaxyTRACK database (schema:
''' Database/GalaxyTRACK.sql) and the column names it reads. Each column name is also the name of the
''' parameter that carries its value (SqlClient adds the '@').
''' </summary>
Partial Public Class DBManagerLocal

    Friend Const FLD_CYCLCNTMSTR_OPENDATE As String = "OpenDate"
    Friend Const FLD_CYCLCNTMSTR_CLOSEDATE As String = "CloseDate"
    Friend Const FLD_CYCLCNTMSTR_STATUS As String = "Status"
    Friend Const FLD_CYCLCNTMSTR_STATE As String = "State"
    Friend Const FLD_CYCLCNTMSTR_LICPLATECNT As String = "LicensePlateCnt"
    Friend Const FLD_CYCLCNTMSTR_LICPLATEMATCHED As String = "LicensePlateMatched"
    Friend Const FLD_CYCLCNTMSTR_TIMESTAMP As String = "TimeStamp"
    Friend Const FLD_CYCLCNTMSTR_COMMENT As String = "Comment"

    Friend Const FLD_CYCLCNTDTL_CYCLCNTMSTRID As String = "CyclCntMstrId"
    Friend Const FLD_CYCLCNTDTL_HJENTRYID As String = "HJEntryId"
    Friend Const FLD_CYCLCNTDTL_LICENSEPLATE As String = "LicensePlate"
    Friend Const FLD_CYCLCNTDTL_HJWAREHOUSEID As String = "HJ_WarehouseId"
    Friend Const FLD_CYCLCNTDTL_HJLOCATION As String = "HJ_Location"
    Friend Const FLD_CYCLCNTDTL_HJCREATEDATE As String = "HJ_CreateDate"
    Friend Const FLD_CYCLCNTDTL_HJTYPE As String = "HJ_Type"
    Friend Const FLD_CYCLCNTDTL_HJTAGID As String = "HJ_Tag_Id"
    Friend Const FLD_CYCLCNTDTL_GTLOCATION As String = "GT_Location"
    Friend Const FLD_CYCLCNTDTL_EXPECTEDLOCATION As String = "ExpectedLocation"
    Friend Const FLD_CYCLCNTDTL_TAGID As String = "TagId"
    Friend Const FLD_CYCLCNTDTL_FIRSTSEEN As String = "FirstSeen"
    Friend Const FLD_CYCLCNTDTL_LASTSEEN As String = "LastSeen"
    Friend Const FLD_CYCLCNTDTL_RSSI As String = "RSSI"
    Friend Const FLD_CYCLCNTDTL_STATUS As String = "Status"
    Friend Const FLD_CYCLCNTDTL_TIMESTAMP As String = "TimeStamp"
    ''' <summary>Parameter only: aisle (3) and bay (2), the first five characters of GT_Location.</summary>
    Friend Const FLD_CYCLCNTDTL_AISLEBAY As String = "AisleBay"

    Friend Const FLD_CYCLCNTLOCS_WAREHOUSE As String = "Warehouse"
    Friend Const FLD_CYCLCNTLOCS_AISLE As String = "Aisle"
    Friend Const FLD_CYCLCNTLOCS_BAY As String = "Bay"
    Friend Const FLD_CYCLCNTLOCS_COUNTED As String = "Counted"
    Friend Const FLD_CYCLCNTLOCS_COUNTDATE As String = "CountDate"
    Friend Const FLD_CYCLCNTLOCS_ISFIRST As String = "IsFirst"
    Friend Const FLD_CYCLCNTLOCS_ISLAST As String = "IsLast"
    ''' <summary>Per-aisle count columns: all bays of the aisle, and its counted bays.</summary>
    Friend Const FLD_CYCLCNTLOCS_BAYCNT As String = "BayCnt"
    Friend Const FLD_CYCLCNTLOCS_AISLECOUNT As String = "AisleCount"

    Private Const MSTR_COLUMNS As String = "RecId, OpenDate, CloseDate, Status, State, LicensePlateCnt, LicensePlateMatched, TimeStamp, Comment"
    Private Const DTL_COLUMNS As String = "RecId, CyclCntMstrId, HJEntryId, LicensePlate, HJ_WarehouseId, HJ_Location, HJ_CreateDate, HJ_Type, HJ_Tag_Id, GT_Location, ExpectedLocation, TagId, FirstSeen, LastSeen, RSSI, Status, TimeStamp"
    Private Const LOCS_COLUMNS As String = "RecId, CyclCntMstrId, Warehouse, Aisle, Bay, Counted, CountDate, Status, IsFirst, IsLast, TimeStamp"
    ''' <summary>
    ''' Detail rows are never deleted, and a license plate is stored once per count. Statements keyed
    ''' on the plate alone therefore keep to the rows of the open count: the one master row the local
    ''' table holds (opening a count clears the table before inserting its master).
    ''' </summary>
    Private Const OPEN_COUNT As String = " AND CyclCntMstrId IN (SELECT RecId FROM CycleCountMstr)"

    Friend Const SELECT_CycleCountMstr As String = "SELECT " & MSTR_COLUMNS & " FROM CycleCountMstr"
    Friend Const SELECT_CycleCountMstr_ByStaus As String = SELECT_CycleCountMstr & " WHERE Status = @Status AND State = @State"
    Friend Const INSERT_CycleCountMstr As String = "INSERT INTO CycleCountMstr (" & MSTR_COLUMNS & ") VALUES (@RecId, @OpenDate, @CloseDate, @Status, @State, @LicensePlateCnt, @LicensePlateMatched, @TimeStamp, @Comment)"
    Friend Const UPDATE_CycleCountMstr As String = "UPDATE CycleCountMstr SET OpenDate = @OpenDate, CloseDate = @CloseDate, Status = @Status, State = @State, LicensePlateCnt = @LicensePlateCnt, LicensePlateMatched = @LicensePlateMatched, TimeStamp = @TimeStamp, Comment = @Comment WHERE RecId = @RecId"
    Friend Const DELETE_CycleCountMstr_ByRecId As String = "DELETE FROM CycleCountMstr WHERE RecId = @RecId"
    Friend Const DELETE_CycleCountMstr_All As String = "DELETE FROM CycleCountMstr"

    Friend Const SELECT_CycleCountDtl_ByMstrKey As String = "SELECT " & DTL_COLUMNS & " FROM CycleCountDetl WHERE CyclCntMstrId = @CyclCntMstrId"
    Friend Const SELECT_CycleCountDtl_AisleBay As String = SELECT_CycleCountDtl_ByMstrKey & " AND SUBSTRING(GT_Location, 1, 5) = @AisleBay"
    ''' <summary>The rows of one count not yet uploaded: the callers set Status to "Sent" after the upload.</summary>
    Friend Const SELECT_CycleCountDtl_Changed As String = SELECT_CycleCountDtl_ByMstrKey & " AND (Status IS NULL OR Status <> 'Sent')"
    Friend Const SELECT_CycleCountDtl_ByLicensePlate As String = "SELECT " & DTL_COLUMNS & " FROM CycleCountDetl WHERE LicensePlate = @LicensePlate" & OPEN_COUNT
    Friend Const INSERT_CycleCountDtl As String = "INSERT INTO CycleCountDetl (CyclCntMstrId, HJEntryId, LicensePlate, HJ_WarehouseId, HJ_Location, HJ_CreateDate, HJ_Type, HJ_Tag_Id, GT_Location, ExpectedLocation, TagId, FirstSeen, LastSeen, RSSI, Status, TimeStamp)" &
        " VALUES (@CyclCntMstrId, @HJEntryId, @LicensePlate, @HJ_WarehouseId, @HJ_Location, @HJ_CreateDate, @HJ_Type, @HJ_Tag_Id, @GT_Location, @ExpectedLocation, @TagId, @FirstSeen, @LastSeen, @RSSI, @Status, @TimeStamp)"
    Private Const DTL_SET As String = "HJEntryId = @HJEntryId, HJ_WarehouseId = @HJ_WarehouseId, HJ_Location = @HJ_Location, HJ_CreateDate = @HJ_CreateDate, HJ_Type = @HJ_Type, HJ_Tag_Id = @HJ_Tag_Id, GT_Location = @GT_Location," &
        " ExpectedLocation = @ExpectedLocation, TagId = @TagId, FirstSeen = @FirstSeen, LastSeen = @LastSeen, RSSI = @RSSI, Status = @Status, TimeStamp = @TimeStamp"
    Friend Const UPDATE_CycleCountDtl_ByRecId As String = "UPDATE CycleCountDetl SET CyclCntMstrId = @CyclCntMstrId, LicensePlate = @LicensePlate, " & DTL_SET & " WHERE RecId = @RecId"
    Friend Const UPDATE_CycleCountDtl_ByLicPlate As String = "UPDATE CycleCountDetl SET " & DTL_SET & " WHERE LicensePlate = @LicensePlate" & OPEN_COUNT

    ''' <summary>Ordered so that the rows of one aisle come together.</summary>
    Friend Const SELECT_NewCycleCntLocationsAll As String = "SELECT Warehouse, Aisle, Bay, Counted FROM CycleCountLocations ORDER BY Warehouse, Aisle, Bay"
    Friend Const SELECT_CycleCountLocations As String = "SELECT " & LOCS_COLUMNS & " FROM CycleCountLocations"
    Friend Const SELECT_CycleCountLocations_ByAisle As String = SELECT_CycleCountLocations & " WHERE Warehouse = @Warehouse AND Aisle = @Aisle"
    Friend Const SELECT_CycleCountLocations_ByAisleBay As String = SELECT_CycleCountLocations_ByAisle & " AND Bay = @Bay"
    Friend Const SELECT_CycleCountLocations_ByParms As String = "SELECT RecId FROM CycleCountLocations WHERE Warehouse = @Warehouse AND Aisle = @Aisle AND Bay = @Bay"
    Friend Const INSERT_CycleCountLocations As String = "INSERT INTO CycleCountLocations (CyclCntMstrId, Warehouse, Aisle, Bay, Counted, CountDate, Status, IsFirst, IsLast, TimeStamp)" &
        " VALUES (@CyclCntMstrId, @Warehouse, @Aisle, @Bay, @Counted, @CountDate, @Status, @IsFirst, @IsLast, @TimeStamp)"
    Friend Const UPDATE_CycleCountLocations_ByRecId As String = "UPDATE CycleCountLocations SET CyclCntMstrId = @CyclCntMstrId, Warehouse = @Warehouse, Aisle = @Aisle, Bay = @Bay, Counted = @Counted, CountDate = @CountDate," &
        " Status = @Status, IsFirst = @IsFirst, IsLast = @IsLast, TimeStamp = @TimeStamp WHERE RecId = @RecId"
    Friend Const UPDATE_CycleCountLocations_ByAisleBay As String = "UPDATE CycleCountLocations SET Counted = @Counted, CountDate = @CountDate, Status = @Status, TimeStamp = @TimeStamp WHERE Warehouse = @Warehouse AND Aisle = @Aisle AND Bay = @Bay"
    ''' <summary>One row per aisle: BayCnt = its bays, AisleCount = its counted bays.</summary>
    Friend Const SELECT_CycleCountLocationsCounts As String = "SELECT Warehouse, Aisle, COUNT(*) AS BayCnt, SUM(CASE WHEN Counted = 1 THEN 1 ELSE 0 END) AS AisleCount FROM CycleCountLocations GROUP BY Warehouse, Aisle"
    Friend Const DELETE_CycleCountLocations_All As String = "DELETE FROM CycleCountLocations"

    ''' <summary>Opens a new connection (clsSystemManager's name for ConnectionOpen).</summary>
    Friend Shared Function CheckConnection(ByVal c As SqlConnection) As Boolean
        Return ConnectionOpen(c)
    End Function

    ''' <summary>Opens a new connection; Err receives the failure text (another caller's name for ConnectionOpen).</summary>
    Friend Shared Function DBConnect_GalaxyTrack(ByVal c As SqlConnection, ByRef Err As String) As Boolean
        Return ConnectionOpen(c, Err)
    End Function

End Class

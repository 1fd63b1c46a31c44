' Provides SQL Server data access for cycle counts, covering master records, detail rows keyed by
' license plate, and per-bay location rows, each mapped to and from in-memory objects. Most
' methods take a SqlCommand from the caller whose connection must already be open. They clear its
' parameters, set one of the command-text constants, then either read rows through a SqlDataReader
' or run ExecuteNonQuery. The location counters, the location insert and the stats query instead
' open their own connection from GetConnString through ConnectionOpen. Inside their Try blocks,
' methods log exceptions rather than rethrow them, and report the outcome as a Boolean or Integer
' result plus a ByRef ErrorMsg where one exists. Readers fall back to 1 January 1901 for dates,
' and several writers compare against that same date.
Imports RenleTro.Data
Imports RenleTro.Logger
Imports RenleTro.GalaxyTrack.Pridanor
Imports System.Data.SqlClient

Partial Public Class DBManagerLocal
    Inherits SqlConnectionManager
    ''' <summary>
    ''' Does nothing beyond running the SqlConnectionManager constructor; every data method in the
    ''' class is Shared, so no instance is needed to call them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

#Region "Cycle Count Master"
    ''' <summary>
    ''' Reads every master row returned by SELECT_CycleCountMstr into a fresh list. The command's
    ''' connection must already be open; this method neither opens nor closes it. An empty result
    ''' still succeeds and replaces the caller's list with an empty one.
    ''' </summary>
    Public Shared Function _CycleCountMstr_GetAll(ByVal SqlCmd As SqlClient.SqlCommand, ByRef lstCycleCountMstr As List(Of Core.CycleCountMstr), ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim theList As New List(Of Core.CycleCountMstr)
        Dim oCylCntMstr As Core.CycleCountMstr = Nothing

        ' This date is the fallback handed to GetDateValue for every date column. Several writers
        ' below compare against the same date, so the two sides must keep one value.
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Try

            ' The same SqlCommand is passed from call to call. Parameters left by an earlier call
            ' are removed here, because ADO.NET sends every parameter in the collection with the
            ' command.
            SqlCmd.Parameters.Clear()

            SqlCmd.CommandText = SELECT_CycleCountMstr

            ' Using disposes the reader even when mapping a row throws, which frees the connection
            ' for the next command; the exception then reaches the Catch below.
            Using dr As SqlDataReader = SqlCmd.ExecuteReader()
                Do While dr.Read()
                    oCylCntMstr = New Core.CycleCountMstr
                    ' Columns are read by name through the reader's string indexer, so their order
                    ' in the query does not matter, but a name the query does not return raises an
                    ' exception. Each value goes through a Get*Value helper together with the
                    ' value to use in its place (0, Str_Empty or DefaultDate).
                    oCylCntMstr.RecId = GetIntegerValue(dr(_RECID), 0)

                    oCylCntMstr.OpenDate = GetDateValue(dr(FLD_CYCLCNTMSTR_OPENDATE), DefaultDate)
                    oCylCntMstr.CloseDate = GetDateValue(dr(FLD_CYCLCNTMSTR_CLOSEDATE), DefaultDate)
                    oCylCntMstr.Status = GetStringValue(dr(FLD_CYCLCNTMSTR_STATUS), Str_Empty, True)
                    oCylCntMstr.State = GetStringValue(dr(FLD_CYCLCNTMSTR_STATE), Str_Empty, True)
                    oCylCntMstr.LicensePlateCnt = GetIntegerValue(dr(FLD_CYCLCNTMSTR_LICPLATECNT), 0)
                    oCylCntMstr.LicensePlateMatched = GetIntegerValue(dr(FLD_CYCLCNTMSTR_LICPLATEMATCHED), 0)
                    oCylCntMstr.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)
                    oCylCntMstr.Comment = GetStringValue(dr(FLD_CYCLCNTMSTR_COMMENT), Str_Empty, True)

                    theList.Add(oCylCntMstr)
                Loop
            End Using

            ' The list is assigned only after the loop finishes, so a failure partway through
            ' never hands back a partial list and the caller's list stays as it was.
            lstCycleCountMstr = theList

            Results = True

        Catch ex As Exception
            ' Logs the full exception text, returns False and copies only the message into
            ' ErrorMsg. ErrorMsg is left untouched on success, so callers should test the return
            ' value rather than whether ErrorMsg is empty.
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountMstr_GetAll ERROR", ex.Message + vbCrLf + ex.ToString())
            Results = False
            ErrorMsg = ex.Message
        End Try

        Return Results
    End Function

    ''' <summary>
    ''' Uses the same row mapping and error handling as _CycleCountMstr_GetAll, but limits the rows
    ''' by the status and state values bound as parameters. The parameter names are the column-name
    ''' constants, so SELECT_CycleCountMstr_ByStaus must use placeholders with exactly those names.
    ''' </summary>
    Public Shared Function _CycleCountMstr_GetByStatus(ByVal SqlCmd As SqlClient.SqlCommand, ByVal Status As String, ByVal TheState As String,
                                                ByRef lstCycleCountMstr As List(Of Core.CycleCountMstr), ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim theList As New List(Of Core.CycleCountMstr)
        Dim oCylCntMstr As Core.CycleCountMstr = Nothing

        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Try

            SqlCmd.Parameters.Clear()

            ' AddWithValue takes its SQL type from the .NET value, so a String is sent as Unicode
            ' text.
            SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTMSTR_STATUS, Status)
            SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTMSTR_STATE, TheState)
            SqlCmd.CommandText = SELECT_CycleCountMstr_ByStaus

            Using dr As SqlDataReader = SqlCmd.ExecuteReader()
                Do While dr.Read()
                    oCylCntMstr = New Core.CycleCountMstr
                    oCylCntMstr.RecId = GetIntegerValue(dr(_RECID), 0)

                    oCylCntMstr.OpenDate = GetDateValue(dr(FLD_CYCLCNTMSTR_OPENDATE), DefaultDate)
                    oCylCntMstr.CloseDate = GetDateValue(dr(FLD_CYCLCNTMSTR_CLOSEDATE), DefaultDate)
                    oCylCntMstr.Status = GetStringValue(dr(FLD_CYCLCNTMSTR_STATUS), Str_Empty, True)
                    oCylCntMstr.State = GetStringValue(dr(FLD_CYCLCNTMSTR_STATE), Str_Empty, True)
                    oCylCntMstr.LicensePlateCnt = GetIntegerValue(dr(FLD_CYCLCNTMSTR_LICPLATECNT), 0)
                    oCylCntMstr.LicensePlateMatched = GetIntegerValue(dr(FLD_CYCLCNTMSTR_LICPLATEMATCHED), 0)
                    oCylCntMstr.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)
                    oCylCntMstr.Comment = GetStringValue(dr(FLD_CYCLCNTMSTR_COMMENT), Str_Empty, True)

                    theList.Add(oCylCntMstr)
                Loop
            End Using

            ' As in _CycleCountMstr_GetAll, the caller's list is replaced only when the whole read
            ' succeeds.
            lstCycleCountMstr = theList

            Results = True

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountMstr_GetAll ERROR", ex.Message + vbCrLf + ex.ToString())
            Results = False
            ErrorMsg = ex.Message
        End Try

        Return Results
    End Function

    ''' <summary>
    ''' Writes one master row from CycleCntMstr and returns True when the database reports at least
    ''' one affected row. RecId is sent as a parameter like any other value, so
    ''' INSERT_CycleCountMstr decides whether it is stored.
    ''' </summary>
    Public Shared Function _CycleCountMstr_Insert(ByVal SqlCmd As SqlCommand, ByVal CycleCntMstr As Core.CycleCountMstr, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Try
            SqlCmd.Parameters.Clear()

            SqlCmd.CommandText = INSERT_CycleCountMstr

            SqlCmd.Parameters.Add(AsSqlParameter(_RECID, CycleCntMstr.RecId))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_OPENDATE, CycleCntMstr.OpenDate, False))
            ' CloseDate is always written as 1 January 1901, whatever the object holds. A new
            ' master therefore carries the same close date the readers use as their fallback; only
            ' _CycleCountMstr_Update sends the object's CloseDate.
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_CLOSEDATE, DefaultDate, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_STATUS, CycleCntMstr.Status, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_STATE, CycleCntMstr.State, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_LICPLATECNT, CycleCntMstr.LicensePlateCnt))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_LICPLATEMATCHED, CycleCntMstr.LicensePlateMatched))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_TIMESTAMP, CycleCntMstr.TimeStamp, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_COMMENT, CycleCntMstr.Comment, 500, False))

            ' ExecuteNonQuery returns the affected row count. Zero counts as failure but leaves
            ' ErrorMsg untouched, so the caller sees False with no message.
            Results = SqlCmd.ExecuteNonQuery() > 0

        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountMstr_Insert ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Sends every field of the object, including CloseDate, for the master identified by RecId.
    ''' The caller must therefore fill every field first, because fields left at their defaults are
    ''' sent as they are. When no row has that RecId, the method returns False without setting
    ''' ErrorMsg.
    ''' </summary>
    Public Shared Function _CycleCountMstr_Update(ByVal SqlCmd As SqlCommand, ByVal CycleCntMstr As Core.CycleCountMstr, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Try

            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = UPDATE_CycleCountMstr
            SqlCmd.Parameters.Add(AsSqlParameter(_RECID, CycleCntMstr.RecId))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_OPENDATE, CycleCntMstr.OpenDate, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_CLOSEDATE, CycleCntMstr.CloseDate, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_STATUS, CycleCntMstr.Status, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_STATE, CycleCntMstr.State, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_LICPLATECNT, CycleCntMstr.LicensePlateCnt))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_LICPLATEMATCHED, CycleCntMstr.LicensePlateMatched))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_TIMESTAMP, CycleCntMstr.TimeStamp, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_COMMENT, CycleCntMstr.Comment, 500, False))

            Results = (SqlCmd.ExecuteNonQuery() > 0)

        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountMstr_Update ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Deletes the master whose RecId matches and succeeds only if at least one row is reported
    ''' affected. An unknown RecId gives False with ErrorMsg unchanged.
    ''' </summary>
    Public Shared Function _CycleCountMstr_DeleteByRecId(ByVal SqlCmd As SqlCommand, ByVal RecId As Integer, ByRef ErrorMsg As String) As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Dim Results As Boolean
        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = DELETE_CycleCountMstr_ByRecId
            SqlCmd.Parameters.Add(AsSqlParameter(_RECID, RecId))
            Results = (SqlCmd.ExecuteNonQuery() > 0)
        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountMstr_Update ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Empties the master table through DELETE_CycleCountMstr_All using the caller's open command.
    ''' </summary>
    Public Shared Function _CycleCountMstr_DeleteAll(ByVal SqlCmd As SqlCommand, ByRef ErrorMsg As String) As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Dim Results As Boolean
        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = DELETE_CycleCountMstr_All
            ' The test is against -1, not 0, so clearing a table that is already empty still
            ' counts as success. ExecuteNonQuery returns -1 for statements that report no row
            ' count, and this test treats that as failure.
            Results = (SqlCmd.ExecuteNonQuery() > -1)
        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountMstr_Update ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function
#End Region

#Region "Cycle Count Detail"
    ''' <summary>
    ''' Loads every detail row belonging to one master into a new list and hands it back through
    ''' lstCycleCountDetl only once every row has been mapped. The parameter setup and ExecuteReader
    ''' sit outside the Try, so an error while running the query, such as a closed connection, is
    ''' not logged here and reaches the caller as an exception. Only errors raised while reading
    ''' rows become False plus ErrorMsg.
    ''' </summary>
    Public Shared Function _CycleCountDtl_GetByMstrKey(ByVal SqlCmd As SqlClient.SqlCommand, ByVal CylCntMstrId As Integer, ByRef lstCycleCountDetl As List(Of Core.CycleCountDtl), ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim theList As New List(Of Core.CycleCountDtl)
        Dim oCylCntDetail As Core.CycleCountDtl = Nothing
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        SqlCmd.Parameters.Clear()
        ' The master id is bound under the detail master-id column name, so the query text must
        ' use that name for its placeholder.
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTDTL_CYCLCNTMSTRID, CylCntMstrId)
        SqlCmd.CommandText = SELECT_CycleCountDtl_ByMstrKey
        ' The Try sits inside Using, so the reader is disposed after the Catch has run.
        Using dr As SqlDataReader = SqlCmd.ExecuteReader()
            Try
                Do While dr.Read()
                    oCylCntDetail = New Core.CycleCountDtl
                    ' Each field mapped here corresponds to a parameter sent by
                    ' _CycleCountDtl_Insert and the two update methods. A new column therefore
                    ' needs a line here, in the three sibling detail readers and in each writer
                    ' before its value can round-trip.
                    oCylCntDetail.RecId = GetIntegerValue(dr(_RECID), 0)

                    oCylCntDetail.CyclCntMstrId = GetIntegerValue(dr(FLD_CYCLCNTDTL_CYCLCNTMSTRID), 0)
                    oCylCntDetail.HJEntryId = GetIntegerValue(dr(FLD_CYCLCNTDTL_HJENTRYID), 0)
                    oCylCntDetail.LicensePlate = GetStringValue(dr(FLD_CYCLCNTDTL_LICENSEPLATE), Str_Empty, True)
                    oCylCntDetail.HJ_WarehouseId = GetStringValue(dr(FLD_CYCLCNTDTL_HJWAREHOUSEID), Str_Empty, True)
                    oCylCntDetail.HJ_Location = GetStringValue(dr(FLD_CYCLCNTDTL_HJLOCATION), Str_Empty, True)
                    oCylCntDetail.HJ_CreateDate = GetDateValue(dr(FLD_CYCLCNTDTL_HJCREATEDATE), DefaultDate)

                    oCylCntDetail.HJ_Type = GetStringValue(dr(FLD_CYCLCNTDTL_HJTYPE), Str_Empty, True)
                    oCylCntDetail.HJ_Tag_Id = GetStringValue(dr(FLD_CYCLCNTDTL_HJTAGID), Str_Empty, True)
                    oCylCntDetail.GT_Location = GetStringValue(dr(FLD_CYCLCNTDTL_GTLOCATION), Str_Empty, True)
                    oCylCntDetail.ExpectedLocation = GetStringValue(dr(FLD_CYCLCNTDTL_EXPECTEDLOCATION), Str_Empty, True)
                    oCylCntDetail.TagId = GetStringValue(dr(FLD_CYCLCNTDTL_TAGID), Str_Empty, True)

                    oCylCntDetail.FirstSeen = GetDateValue(dr(FLD_CYCLCNTDTL_FIRSTSEEN), DefaultDate)
                    oCylCntDetail.LastSeen = GetDateValue(dr(FLD_CYCLCNTDTL_LASTSEEN), DefaultDate)
                    oCylCntDetail.RSSI = GetIntegerValue(dr(FLD_CYCLCNTDTL_RSSI), 0)
                    oCylCntDetail.Status = GetStringValue(dr(FLD_CYCLCNTDTL_STATUS), Str_Empty, True)
                    oCylCntDetail.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)

                    theList.Add(oCylCntDetail)
                Loop

                ' An empty result still returns True with an empty list, so the result alone does
                ' not tell an unknown master id from a master with no details.
                lstCycleCountDetl = theList

                Results = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountDtl_GetByMstrKey ERROR", ex.Message + vbCrLf + ex.ToString())
                Results = False
                ErrorMsg = ex.Message
            End Try
        End Using
        Return Results
    End Function

    ''' <summary>
    ''' Same as _CycleCountDtl_GetByMstrKey, with an aisle-bay string bound as a second parameter;
    ''' SELECT_CycleCountDtl_AisleBay decides how that string is matched. Query execution errors are
    ''' not caught here either, only errors while reading rows.
    ''' </summary>
    Public Shared Function _CycleCountDtl_GetByMstrKey_AisleBay(ByVal SqlCmd As SqlClient.SqlCommand, ByVal CylCntMstrId As Integer, ByVal AisleBay As String, ByRef lstCycleCountDetl As List(Of Core.CycleCountDtl), ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim theList As New List(Of Core.CycleCountDtl)
        Dim oCylCntDetail As Core.CycleCountDtl = Nothing
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTDTL_CYCLCNTMSTRID, CylCntMstrId)
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTDTL_AISLEBAY, AisleBay)
        SqlCmd.CommandText = SELECT_CycleCountDtl_AisleBay
        Using dr As SqlDataReader = SqlCmd.ExecuteReader()
            Try
                Do While dr.Read()
                    oCylCntDetail = New Core.CycleCountDtl
                    oCylCntDetail.RecId = GetIntegerValue(dr(_RECID), 0)

                    oCylCntDetail.CyclCntMstrId = GetIntegerValue(dr(FLD_CYCLCNTDTL_CYCLCNTMSTRID), 0)
                    oCylCntDetail.HJEntryId = GetIntegerValue(dr(FLD_CYCLCNTDTL_HJENTRYID), 0)
                    oCylCntDetail.LicensePlate = GetStringValue(dr(FLD_CYCLCNTDTL_LICENSEPLATE), Str_Empty, True)
                    oCylCntDetail.HJ_WarehouseId = GetStringValue(dr(FLD_CYCLCNTDTL_HJWAREHOUSEID), Str_Empty, True)
                    oCylCntDetail.HJ_Location = GetStringValue(dr(FLD_CYCLCNTDTL_HJLOCATION), Str_Empty, True)
                    oCylCntDetail.HJ_CreateDate = GetDateValue(dr(FLD_CYCLCNTDTL_HJCREATEDATE), DefaultDate)

                    oCylCntDetail.HJ_Type = GetStringValue(dr(FLD_CYCLCNTDTL_HJTYPE), Str_Empty, True)
                    oCylCntDetail.HJ_Tag_Id = GetStringValue(dr(FLD_CYCLCNTDTL_HJTAGID), Str_Empty, True)
                    oCylCntDetail.GT_Location = GetStringValue(dr(FLD_CYCLCNTDTL_GTLOCATION), Str_Empty, True)
                    oCylCntDetail.ExpectedLocation = GetStringValue(dr(FLD_CYCLCNTDTL_EXPECTEDLOCATION), Str_Empty, True)
                    oCylCntDetail.TagId = GetStringValue(dr(FLD_CYCLCNTDTL_TAGID), Str_Empty, True)

                    oCylCntDetail.FirstSeen = GetDateValue(dr(FLD_CYCLCNTDTL_FIRSTSEEN), DefaultDate)
                    oCylCntDetail.LastSeen = GetDateValue(dr(FLD_CYCLCNTDTL_LASTSEEN), DefaultDate)
                    oCylCntDetail.RSSI = GetIntegerValue(dr(FLD_CYCLCNTDTL_RSSI), 0)
                    oCylCntDetail.Status = GetStringValue(dr(FLD_CYCLCNTDTL_STATUS), Str_Empty, True)
                    oCylCntDetail.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)

                    theList.Add(oCylCntDetail)
                Loop

                lstCycleCountDetl = theList

                Results = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountDtl_GetByMstrKey_AisleBay ERROR", ex.Message + vbCrLf + ex.ToString())
                Results = False
                ErrorMsg = ex.Message
            End Try
        End Using
        Return Results
    End Function

    ''' <summary>
    ''' Same mapping and error handling as _CycleCountDtl_GetByMstrKey. Only the master id is passed
    ''' in, so SELECT_CycleCountDtl_Changed alone decides which detail rows are returned.
    ''' </summary>
    Public Shared Function _CycleCountDtl_GetByMstrKey_Changed(ByVal SqlCmd As SqlClient.SqlCommand, ByVal CylCntMstrId As Integer, ByRef lstCycleCountDetl As List(Of Core.CycleCountDtl), ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim theList As New List(Of Core.CycleCountDtl)
        Dim oCylCntDetail As Core.CycleCountDtl = Nothing
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTDTL_CYCLCNTMSTRID, CylCntMstrId)
        SqlCmd.CommandText = SELECT_CycleCountDtl_Changed
        Using dr As SqlDataReader = SqlCmd.ExecuteReader()
            Try
                Do While dr.Read()
                    oCylCntDetail = New Core.CycleCountDtl
                    oCylCntDetail.RecId = GetIntegerValue(dr(_RECID), 0)

                    oCylCntDetail.CyclCntMstrId = GetIntegerValue(dr(FLD_CYCLCNTDTL_CYCLCNTMSTRID), 0)
                    oCylCntDetail.HJEntryId = GetIntegerValue(dr(FLD_CYCLCNTDTL_HJENTRYID), 0)
                    oCylCntDetail.LicensePlate = GetStringValue(dr(FLD_CYCLCNTDTL_LICENSEPLATE), Str_Empty, True)
                    oCylCntDetail.HJ_WarehouseId = GetStringValue(dr(FLD_CYCLCNTDTL_HJWAREHOUSEID), Str_Empty, True)
                    oCylCntDetail.HJ_Location = GetStringValue(dr(FLD_CYCLCNTDTL_HJLOCATION), Str_Empty, True)
                    oCylCntDetail.HJ_CreateDate = GetDateValue(dr(FLD_CYCLCNTDTL_HJCREATEDATE), DefaultDate)

                    oCylCntDetail.HJ_Type = GetStringValue(dr(FLD_CYCLCNTDTL_HJTYPE), Str_Empty, True)
                    oCylCntDetail.HJ_Tag_Id = GetStringValue(dr(FLD_CYCLCNTDTL_HJTAGID), Str_Empty, True)
                    oCylCntDetail.GT_Location = GetStringValue(dr(FLD_CYCLCNTDTL_GTLOCATION), Str_Empty, True)
                    oCylCntDetail.ExpectedLocation = GetStringValue(dr(FLD_CYCLCNTDTL_EXPECTEDLOCATION), Str_Empty, True)
                    oCylCntDetail.TagId = GetStringValue(dr(FLD_CYCLCNTDTL_TAGID), Str_Empty, True)

                    oCylCntDetail.FirstSeen = GetDateValue(dr(FLD_CYCLCNTDTL_FIRSTSEEN), DefaultDate)
                    oCylCntDetail.LastSeen = GetDateValue(dr(FLD_CYCLCNTDTL_LASTSEEN), DefaultDate)
                    oCylCntDetail.RSSI = GetIntegerValue(dr(FLD_CYCLCNTDTL_RSSI), 0)
                    oCylCntDetail.Status = GetStringValue(dr(FLD_CYCLCNTDTL_STATUS), Str_Empty, True)
                    oCylCntDetail.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)

                    theList.Add(oCylCntDetail)
                Loop

                lstCycleCountDetl = theList

                Results = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountDtl_GetByMstrKey_Changed ERROR", ex.Message + vbCrLf + ex.ToString())
                Results = False
                ErrorMsg = ex.Message
            End Try
        End Using
        Return Results
    End Function

    ''' <summary>
    ''' Looks up a detail by license plate and hands back a single object. If the query returns
    ''' several rows, each one replaces the previous and only the last row read is returned. If it
    ''' returns none, CycleCountDetl keeps whatever the caller passed in and the result is still
    ''' True. Callers that need to detect "not found" must set the object to Nothing before the call
    ''' and test it afterwards.
    ''' </summary>
    Public Shared Function _CycleCountDtl_GetByLicensePlate(ByVal SqlCmd As SqlClient.SqlCommand, ByVal LicPlate As String, ByRef CycleCountDetl As Core.CycleCountDtl, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim oCylCntDetail As Core.CycleCountDtl = Nothing
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTDTL_LICENSEPLATE, LicPlate)

        SqlCmd.CommandText = SELECT_CycleCountDtl_ByLicensePlate
        Using dr As SqlDataReader = SqlCmd.ExecuteReader()
            Try
                Do While dr.Read()
                    oCylCntDetail = New Core.CycleCountDtl
                    oCylCntDetail.RecId = GetIntegerValue(dr(_RECID), 0)

                    oCylCntDetail.CyclCntMstrId = GetIntegerValue(dr(FLD_CYCLCNTDTL_CYCLCNTMSTRID), 0)
                    oCylCntDetail.HJEntryId = GetIntegerValue(dr(FLD_CYCLCNTDTL_HJENTRYID), 0)
                    oCylCntDetail.LicensePlate = GetStringValue(dr(FLD_CYCLCNTDTL_LICENSEPLATE), Str_Empty, True)
                    oCylCntDetail.HJ_WarehouseId = GetStringValue(dr(FLD_CYCLCNTDTL_HJWAREHOUSEID), Str_Empty, True)
                    oCylCntDetail.HJ_Location = GetStringValue(dr(FLD_CYCLCNTDTL_HJLOCATION), Str_Empty, True)
                    oCylCntDetail.HJ_CreateDate = GetDateValue(dr(FLD_CYCLCNTDTL_HJCREATEDATE), DefaultDate)

                    oCylCntDetail.HJ_Type = GetStringValue(dr(FLD_CYCLCNTDTL_HJTYPE), Str_Empty, True)
                    oCylCntDetail.HJ_Tag_Id = GetStringValue(dr(FLD_CYCLCNTDTL_HJTAGID), Str_Empty, True)
                    oCylCntDetail.GT_Location = GetStringValue(dr(FLD_CYCLCNTDTL_GTLOCATION), Str_Empty, True)
                    oCylCntDetail.ExpectedLocation = GetStringValue(dr(FLD_CYCLCNTDTL_EXPECTEDLOCATION), Str_Empty, True)
                    oCylCntDetail.TagId = GetStringValue(dr(FLD_CYCLCNTDTL_TAGID), Str_Empty, True)

                    oCylCntDetail.FirstSeen = GetDateValue(dr(FLD_CYCLCNTDTL_FIRSTSEEN), DefaultDate)
                    oCylCntDetail.LastSeen = GetDateValue(dr(FLD_CYCLCNTDTL_LASTSEEN), DefaultDate)
                    oCylCntDetail.RSSI = GetIntegerValue(dr(FLD_CYCLCNTDTL_RSSI), 0)
                    oCylCntDetail.Status = GetStringValue(dr(FLD_CYCLCNTDTL_STATUS), Str_Empty, True)
                    oCylCntDetail.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)
                Loop
                ' oCylCntDetail is still Nothing only when the reader produced no rows. This guard
                ' keeps the caller's object instead of overwriting it with Nothing, which is where
                ' this method differs from _CycleCountLocations_GetBy_AisleBay.
                If oCylCntDetail IsNot Nothing Then
                    CycleCountDetl = oCylCntDetail
                End If
                Results = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountDtl_GetByMstrKey ERROR", ex.Message + vbCrLf + ex.ToString())
                Results = False
                ErrorMsg = ex.Message
            End Try
        End Using
        Return Results
    End Function
    ''' <summary>
    ''' Adds one detail row under the master key passed as CCMstrKeyLocal. The object's own
    ''' CyclCntMstrId and RecId are not sent, so the same detail object can be stored under any
    ''' master by passing a different key.
    ''' </summary>
    Public Shared Function _CycleCountDtl_Insert(ByVal SqlCmd As SqlCommand, ByVal CycleCntDtl As Core.CycleCountDtl, ByVal CCMstrKeyLocal As Integer, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        ' Now() is local machine time, not UTC, and it replaces CycleCntDtl.TimeStamp as the
        ' stored time stamp.
        Dim nowDate As DateTime = Now()
        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = INSERT_CycleCountDtl
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_CYCLCNTMSTRID, CCMstrKeyLocal))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJENTRYID, CycleCntDtl.HJEntryId))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_LICENSEPLATE, CycleCntDtl.LicensePlate, 22, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJWAREHOUSEID, CycleCntDtl.HJ_WarehouseId, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJLOCATION, CycleCntDtl.HJ_Location, 30, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJCREATEDATE, CycleCntDtl.HJ_CreateDate, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJTYPE, CycleCntDtl.HJ_Type, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJTAGID, CycleCntDtl.HJ_Tag_Id, 30, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_GTLOCATION, CycleCntDtl.GT_Location, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_EXPECTEDLOCATION, CycleCntDtl.ExpectedLocation, 1, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_TAGID, CycleCntDtl.TagId, 30, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_FIRSTSEEN, CycleCntDtl.FirstSeen, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_LASTSEEN, CycleCntDtl.LastSeen, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_RSSI, CycleCntDtl.RSSI))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_STATUS, CycleCntDtl.Status, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_TIMESTAMP, nowDate, False))

            Results = SqlCmd.ExecuteNonQuery() > 0

        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountDtl_Insert ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Sends every field of the object for the detail identified by RecId, including its master id.
    ''' Unlike the insert, CycleCntDtl.TimeStamp is sent as given rather than replaced by the
    ''' current time. Returns False with no ErrorMsg when no row matches.
    ''' </summary>
    Public Shared Function _CycleCountDtl_UpdateByRecId(ByVal SqlCmd As SqlCommand, ByVal CycleCntDtl As Core.CycleCountDtl, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = UPDATE_CycleCountDtl_ByRecId
            SqlCmd.Parameters.Add(AsSqlParameter(_RECID, CycleCntDtl.RecId))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_CYCLCNTMSTRID, CycleCntDtl.CyclCntMstrId))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJENTRYID, CycleCntDtl.HJEntryId))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_LICENSEPLATE, CycleCntDtl.LicensePlate, 22, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJWAREHOUSEID, CycleCntDtl.HJ_WarehouseId, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJLOCATION, CycleCntDtl.HJ_Location, 30, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJCREATEDATE, CycleCntDtl.HJ_CreateDate, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJTYPE, CycleCntDtl.HJ_Type, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJTAGID, CycleCntDtl.HJ_Tag_Id, 30, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_GTLOCATION, CycleCntDtl.GT_Location, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_EXPECTEDLOCATION, CycleCntDtl.ExpectedLocation, 1, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_TAGID, CycleCntDtl.TagId, 30, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_FIRSTSEEN, CycleCntDtl.FirstSeen, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_LASTSEEN, CycleCntDtl.LastSeen, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_RSSI, CycleCntDtl.RSSI))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_STATUS, CycleCntDtl.Status, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_TIMESTAMP, CycleCntDtl.TimeStamp, False))
            Results = (SqlCmd.ExecuteNonQuery() > 0)

        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountDtl_UpdateByRecId ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Updates detail data selected by license plate rather than by RecId. RecId and the master id
    ''' are not sent, so the plate is the only key this method supplies and
    ''' UPDATE_CycleCountDtl_ByLicPlate decides which rows it matches. The result is True when at
    ''' least one row changed.
    ''' </summary>
    Public Shared Function _CycleCountDtl_UpdateByLicensePlate(ByVal SqlCmd As SqlCommand, ByVal CycleCntDtl As Core.CycleCountDtl, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean

        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = UPDATE_CycleCountDtl_ByLicPlate
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJENTRYID, CycleCntDtl.HJEntryId))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_LICENSEPLATE, CycleCntDtl.LicensePlate, 22, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJWAREHOUSEID, CycleCntDtl.HJ_WarehouseId, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJLOCATION, CycleCntDtl.HJ_Location, 30, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJCREATEDATE, CycleCntDtl.HJ_CreateDate, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJTYPE, CycleCntDtl.HJ_Type, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_HJTAGID, CycleCntDtl.HJ_Tag_Id, 30, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_GTLOCATION, CycleCntDtl.GT_Location, 10, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_EXPECTEDLOCATION, CycleCntDtl.ExpectedLocation, 1, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_TAGID, CycleCntDtl.TagId, 30, False))
            ' A FirstSeen on or before 1 January 1901 counts as unset, so LastSeen is written into
            ' the FirstSeen column instead. Example: FirstSeen left at the Date default (year 1)
            ' with LastSeen 10:05 gives both columns 10:05, while FirstSeen 09:00 with LastSeen
            ' 10:05 are sent as they are.
            If CycleCntDtl.FirstSeen <= DefaultDate Then

                SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_FIRSTSEEN, CycleCntDtl.LastSeen, True))
            Else
                SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_FIRSTSEEN, CycleCntDtl.FirstSeen, True))
            End If


            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_LASTSEEN, CycleCntDtl.LastSeen, True))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_RSSI, CycleCntDtl.RSSI))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_STATUS, CycleCntDtl.Status, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_TIMESTAMP, CycleCntDtl.TimeStamp, False))
            Results = (SqlCmd.ExecuteNonQuery() > 0)

        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountDtl_UpdateByRecId ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

#End Region

#Region "Cycle Count Locations"
    ''' <summary>
    ''' Counts two things in one pass over SELECT_NewCycleCntLocationsAll: bays marked as counted,
    ''' and aisles in which every bay is counted. An aisle is judged only when it ends, meaning the
    ''' aisle value changes or the rows run out, and it is credited only if none of its rows had
    ''' Counted false. Rows of one aisle must therefore arrive together; if they were interleaved
    ''' with another aisle's rows, each run would be judged separately and the same aisle could be
    ''' credited more than once. AislesCounted and BaysCounted are written only after a complete
    ''' read, so on any failure they keep the caller's values.
    ''' </summary>
    Public Shared Function _CycleCountLocationsCounted(ByRef AislesCounted As Integer, ByRef BaysCounted As Integer) As Boolean
        Dim Results As Boolean = True
        Dim NewAisleCnt As Integer = 0
        Dim NewBayCnt As Integer = 0
        Dim PrevAisle As String = String.Empty
        Dim CurrAisle As String = String.Empty
        Dim FullAisle As Boolean = True

        Try
            ' Opens its own connection from GetConnString, so the method can be called without a
            ' command in hand; Using closes the connection when the block ends.
            Using oConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(GetConnString())
                If (ConnectionOpen(oConn)) Then

                    Using oCmd As SqlClient.SqlCommand = oConn.CreateCommand()
                        oCmd.Parameters.Clear()
                        oCmd.CommandText = SELECT_NewCycleCntLocationsAll
                        Using dr As SqlDataReader = oCmd.ExecuteReader()
                            Try
                                Do While dr.Read()

                                    'aisles and bays are counted across all result records here
                                    'if full bays are counted is its counted as a bay

                                    CurrAisle = GetStringValue(dr(FLD_CYCLCNTLOCS_AISLE), Str_Empty, True)
                                    ' A change of aisle closes the previous aisle: that aisle is
                                    ' credited if it stayed full, and the flag is reset to True
                                    ' for the new one.
                                    If CurrAisle <> PrevAisle Then
                                        If FullAisle And PrevAisle <> Str_Empty Then NewAisleCnt += 1
                                        FullAisle = True
                                        PrevAisle = CurrAisle
                                    End If
                                    ' One uncounted bay clears FullAisle for the rest of that
                                    ' aisle, but counted bays in the same aisle still add to the
                                    ' bay total. Example: rows A1 counted, A1 counted, A2 counted,
                                    ' A2 not counted add three bays. The switch to A2 credits A1,
                                    ' and A2 is not credited at the end because its second bay
                                    ' cleared the flag.
                                    If GetBooleanValue(dr(FLD_CYCLCNTLOCS_COUNTED), False) Then
                                        NewBayCnt += 1
                                    Else
                                        FullAisle = False
                                    End If

                                Loop
                                ' The last aisle never sees a change of aisle, so it is judged
                                ' here. HasRows keeps an empty result from being credited with an
                                ' aisle, because FullAisle starts as True.
                                If dr.HasRows And FullAisle Then NewAisleCnt += 1
                                AislesCounted = NewAisleCnt
                                BaysCounted = NewBayCnt
                            Catch ex As Exception
                                Results = False
                                AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocationsCounted ERROR", ex.Message + vbCrLf + ex.ToString())

                            End Try
                        End Using
                    End Using
                Else
                    ' A connection that fails to open gives False with the counts untouched; the
                    ' reason is recorded only in the log entry written by ConnectionOpen.
                    Results = False
                End If
            End Using
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocations_GetBy_All ERROR", ex.Message + vbCrLf + ex.ToString())
            Results = False
        End Try

        Return Results
    End Function

    ''' <summary>
    ''' Opens c and reports whether it ended up in the Open state. An exception from Open is logged,
    ''' its message is copied into Err and False is returned, so callers never see the exception.
    ''' Open throws on a connection that is already open, so such a call also returns False. Callers
    ''' that pass a literal for Err, or omit it, cannot read the message back.
    ''' </summary>
    Friend Shared Function ConnectionOpen(ByVal c As SqlClient.SqlConnection, Optional ByRef Err As String = "") As Boolean
        Dim isOpen As Boolean = False
        Try
            c.Open()
            isOpen = (c.State = Data.ConnectionState.Open)
        Catch ex As Exception
            isOpen = False
            Err = ex.Message
            AppLogger.LogMsg(LogLevel.Error, "ConnectionOpen ERR", ex.Message)
        End Try
        Return isOpen
    End Function
    ''' <summary>
    ''' Reads every location row into a new list and returns it through lstCyclCntLocs once all rows
    ''' are mapped. As with the detail readers, the query runs outside the Try, so execution errors
    ''' propagate to the caller and only row-mapping errors become False with ErrorMsg. RecId is
    ''' read as an Integer and widened into the Long field.
    ''' </summary>
    Public Shared Function _CycleCountLocations_GetBy_All(ByVal SqlCmd As SqlClient.SqlCommand, ByRef lstCyclCntLocs As List(Of CycleCountLocations), ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim oLocations As CycleCountLocations = Nothing
        Dim theList As New List(Of CycleCountLocations)
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        SqlCmd.Parameters.Clear()

        SqlCmd.CommandText = SELECT_CycleCountLocations

        Using dr As SqlDataReader = SqlCmd.ExecuteReader()
            Try
                Do While dr.Read()

                    oLocations = New CycleCountLocations()
                    oLocations.RecId = GetIntegerValue(dr(_RECID), 0)
                    ' The master id, status and time stamp are read through constants from the
                    ' detail and master sections, so the location query must return its columns
                    ' under those same names.
                    oLocations.CyclCntMstrId = GetIntegerValue(dr(FLD_CYCLCNTDTL_CYCLCNTMSTRID), 0)
                    oLocations.Warehouse = GetStringValue(dr(FLD_CYCLCNTLOCS_WAREHOUSE), "", True)
                    oLocations.Aisle = GetStringValue(dr(FLD_CYCLCNTLOCS_AISLE), "", True)
                    oLocations.Bay = GetStringValue(dr(FLD_CYCLCNTLOCS_BAY), "", True)
                    oLocations.Counted = GetBooleanValue(dr(FLD_CYCLCNTLOCS_COUNTED), False)
                    ' The fallback is 1 January 1901, which is also the date
                    ' _CycleCountLocations_Insert stores when the object's CountDate is earlier.
                    oLocations.CountDate = GetDateValue(dr(FLD_CYCLCNTLOCS_COUNTDATE), DefaultDate)
                    oLocations.Status = GetStringValue(dr(FLD_CYCLCNTDTL_STATUS), "", True)
                    oLocations.IsFirst = GetBooleanValue(dr(FLD_CYCLCNTLOCS_ISFIRST), False)
                    oLocations.IsLast = GetBooleanValue(dr(FLD_CYCLCNTLOCS_ISLAST), False)

                    oLocations.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)
                    theList.Add(oLocations)

                Loop

                lstCyclCntLocs = theList

                Results = True

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "DBManager:_CycleCountLocations_GetBy_All ERROR", ex.Message + vbCrLf + ex.ToString())
                Results = False
                ErrorMsg = ex.Message
            End Try
        End Using
        Return Results
    End Function

    ''' <summary>
    ''' Same mapping and error handling as _CycleCountLocations_GetBy_All, limited to one warehouse
    ''' and aisle bound as parameters. An aisle with no rows gives True and an empty list.
    ''' </summary>
    Public Shared Function _CycleCountLocations_GetBy_Aisle(ByVal SqlCmd As SqlClient.SqlCommand, ByVal Warehouse As String, ByVal Aisle As String,
                                                             ByRef lstCyclCntLocs As List(Of CycleCountLocations), ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim oLocations As CycleCountLocations = Nothing
        Dim theList As New List(Of CycleCountLocations)
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTLOCS_WAREHOUSE, Warehouse)
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTLOCS_AISLE, Aisle)
        SqlCmd.CommandText = SELECT_CycleCountLocations_ByAisle

        Using dr As SqlDataReader = SqlCmd.ExecuteReader()
            Try
                Do While dr.Read()

                    oLocations = New CycleCountLocations()
                    oLocations.RecId = GetIntegerValue(dr(_RECID), 0)
                    oLocations.CyclCntMstrId = GetIntegerValue(dr(FLD_CYCLCNTDTL_CYCLCNTMSTRID), 0)
                    oLocations.Warehouse = GetStringValue(dr(FLD_CYCLCNTLOCS_WAREHOUSE), "", True)
                    oLocations.Aisle = GetStringValue(dr(FLD_CYCLCNTLOCS_AISLE), "", True)
                    oLocations.Bay = GetStringValue(dr(FLD_CYCLCNTLOCS_BAY), "", True)
                    oLocations.Counted = GetBooleanValue(dr(FLD_CYCLCNTLOCS_COUNTED), False)
                    oLocations.CountDate = GetDateValue(dr(FLD_CYCLCNTLOCS_COUNTDATE), DefaultDate)
                    oLocations.Status = GetStringValue(dr(FLD_CYCLCNTDTL_STATUS), "", True)
                    oLocations.IsFirst = GetBooleanValue(dr(FLD_CYCLCNTLOCS_ISFIRST), False)
                    oLocations.IsLast = GetBooleanValue(dr(FLD_CYCLCNTLOCS_ISLAST), False)

                    oLocations.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)
                    theList.Add(oLocations)

                Loop

                lstCyclCntLocs = theList

                Results = True

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "DBManager:_CycleCountLocations_GetBy_All ERROR", ex.Message + vbCrLf + ex.ToString())
                Results = False
                ErrorMsg = ex.Message
            End Try
        End Using
        Return Results
    End Function
    ''' <summary>
    ''' Looks up the location for one warehouse, aisle and bay and hands back a single object. On
    ''' success CyclCntLocs is always overwritten: with the last row read if several match, or with
    ''' Nothing if none match. Callers must therefore test the object for Nothing, because the
    ''' result is True in both cases.
    ''' </summary>
    Public Shared Function _CycleCountLocations_GetBy_AisleBay(ByVal SqlCmd As SqlClient.SqlCommand, ByVal Warehouse As String, ByVal Aisle As String,
                                                                ByVal Bay As String, ByRef CyclCntLocs As CycleCountLocations, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean = False
        Dim oLocations As CycleCountLocations = Nothing
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTLOCS_WAREHOUSE, Warehouse)
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTLOCS_AISLE, Aisle)
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTLOCS_BAY, Bay)
        SqlCmd.CommandText = SELECT_CycleCountLocations_ByAisleBay

        Using dr As SqlDataReader = SqlCmd.ExecuteReader()
            Try
                Do While dr.Read()

                    oLocations = New CycleCountLocations()
                    oLocations.RecId = GetIntegerValue(dr(_RECID), 0)
                    oLocations.CyclCntMstrId = GetIntegerValue(dr(FLD_CYCLCNTDTL_CYCLCNTMSTRID), 0)
                    oLocations.Warehouse = GetStringValue(dr(FLD_CYCLCNTLOCS_WAREHOUSE), "", True)
                    oLocations.Aisle = GetStringValue(dr(FLD_CYCLCNTLOCS_AISLE), "", True)
                    oLocations.Bay = GetStringValue(dr(FLD_CYCLCNTLOCS_BAY), "", True)
                    oLocations.Counted = GetBooleanValue(dr(FLD_CYCLCNTLOCS_COUNTED), False)
                    oLocations.CountDate = GetDateValue(dr(FLD_CYCLCNTLOCS_COUNTDATE), DefaultDate)
                    oLocations.Status = GetStringValue(dr(FLD_CYCLCNTDTL_STATUS), "", True)
                    oLocations.IsFirst = GetBooleanValue(dr(FLD_CYCLCNTLOCS_ISFIRST), False)
                    oLocations.IsLast = GetBooleanValue(dr(FLD_CYCLCNTLOCS_ISLAST), False)

                    oLocations.TimeStamp = GetDateValue(dr(FLD_CYCLCNTMSTR_TIMESTAMP), DefaultDate)
                Loop
                CyclCntLocs = oLocations
                Results = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocations_GetBy_AisleBay ERROR", ex.Message + vbCrLf + ex.ToString())
                Results = False
                ErrorMsg = ex.Message
            End Try
        End Using
        Return Results
    End Function
    ''' <summary>
    ''' Looks up the rows that share the location's warehouse, aisle and bay. When the lookup finds
    ''' no nonzero RecId, the location is inserted. recId ends up holding the RecId of the last row
    ''' read and cnt the number of rows read. The lookup's ExecuteReader is outside the Try, so a
    ''' failure to run it reaches the caller as an exception rather than a -1 result.
    ''' </summary>
    Public Shared Function _CycleCountLocations_Upsert(ByVal SqlCmd As SqlCommand, ByVal CyclCntLocations As CycleCountLocations, ByRef ErrorMsg As String) As Integer
        Dim Results As Integer
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Dim recId As Integer = 0
        Dim cnt As Integer = 0
        ' Receives any message from _CycleCountLocations_Insert; it is copied into ErrorMsg only
        ' when that insert fails.
        Dim Err As String = String.Empty

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTLOCS_WAREHOUSE, CyclCntLocations.Warehouse)
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTLOCS_AISLE, CyclCntLocations.Aisle)
        SqlCmd.Parameters.AddWithValue(FLD_CYCLCNTLOCS_BAY, CyclCntLocations.Bay)
        SqlCmd.CommandText = SELECT_CycleCountLocations_ByParms
        Using dr As SqlDataReader = SqlCmd.ExecuteReader()
            Try
                Do While dr.Read()
                    recId = GetIntegerValue(dr(_RECID), 0)
                    cnt += 1
                Loop
                ' Return codes: 0 means no row matched and one was inserted. -1 means the lookup
                ' failed, or no row matched and the insert failed. 1 means exactly one row already exists. A value
                ' above 1 is the number of rows that share this warehouse, aisle and bay. Nothing
                ' is updated when a row already exists.
                If recId = 0 Then
                    ' The insert goes through _CycleCountLocations_Insert, which opens a separate
                    ' connection. SqlCmd's connection still has this reader open, and ADO.NET
                    ' refuses a second command on such a connection unless multiple active result
                    ' sets are enabled. Because it runs on a separate connection, the insert is
                    ' not part of any SqlTransaction attached to SqlCmd.
                    If _CycleCountLocations_Insert(CyclCntLocations, Err) Then
                        Results = 0
                    Else
                        Results = -1
                        ErrorMsg = Err
                    End If

                Else
                    ' A last row whose RecId reads as 0 sends the call down the insert branch
                    ' above even though rows matched. Example: two matching rows with RecIds 7 and
                    ' 9 give recId 9 and cnt 2, so the result is 2.
                    If recId <> 0 And cnt = 1 Then
                        Results = 1
                    ElseIf cnt > 1 Then
                        Results = cnt
                    End If
                End If

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocations_Upsert ERROR", ex.Message + vbCrLf + ex.ToString())
                Results = -1
                ErrorMsg = ex.Message
            End Try
        End Using
        Return Results
    End Function

    ''' <summary>
    ''' Inserts one location row on a connection of its own built from GetConnString rather than on
    ''' a caller's command, which is what lets _CycleCountLocations_Upsert call it while a reader is
    ''' open. If the connection cannot be opened, the method returns False without setting ErrorMsg,
    ''' because ConnectionOpen's message goes into a literal that is then discarded.
    ''' </summary>
    Public Shared Function _CycleCountLocations_Insert(ByVal CyclCntLocations As CycleCountLocations, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Try
            Using oConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(GetConnString())
                If (ConnectionOpen(oConn, "")) Then

                    Dim oCmd As SqlClient.SqlCommand = oConn.CreateCommand()
                    oCmd.Parameters.Clear()
                    oCmd.CommandText = INSERT_CycleCountLocations
                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_CYCLCNTMSTRID, CyclCntLocations.CyclCntMstrId))
                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_WAREHOUSE, CyclCntLocations.Warehouse, 4, False))
                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_AISLE, CyclCntLocations.Aisle, 4, False))
                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_BAY, CyclCntLocations.Bay, 2, False))
                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_COUNTED, CyclCntLocations.Counted))
                    ' A CountDate earlier than 1 January 1901, such as a Date that was never
                    ' assigned (year 1), is stored as 1 January 1901. A CountDate exactly on that
                    ' date passes through unchanged.
                    If CyclCntLocations.CountDate < DefaultDate Then
                        oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_COUNTDATE, DefaultDate, False))
                    Else
                        oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_COUNTDATE, CyclCntLocations.CountDate, False))
                    End If

                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_STATUS, CyclCntLocations.Status, 20, False))
                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_ISFIRST, CyclCntLocations.IsFirst))
                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_ISLAST, CyclCntLocations.IsLast))
                    oCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_TIMESTAMP, CyclCntLocations.TimeStamp, False))

                    ' Only reached when the connection opened; otherwise Results keeps its default
                    ' of False.
                    Results = (oCmd.ExecuteNonQuery() > 0)
                End If
            End Using
        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocations_Insert ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Sends every field of the location identified by RecId, including its master id, warehouse,
    ''' aisle, bay and the two flags. Unlike the insert, CountDate is sent as given, with no lower
    ''' bound applied. Returns False with no ErrorMsg when no row matches.
    ''' </summary>
    Public Shared Function _CycleCountLocations_UpdateByRecId(ByVal SqlCmd As SqlCommand, ByVal CyclCntLocations As CycleCountLocations, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = UPDATE_CycleCountLocations_ByRecId
            SqlCmd.Parameters.Add(AsSqlParameter(_RECID, CyclCntLocations.RecId))

            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_CYCLCNTMSTRID, CyclCntLocations.CyclCntMstrId))

            'WAREHOUSE	ASILE	BAY
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_WAREHOUSE, CyclCntLocations.Warehouse, 4, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_AISLE, CyclCntLocations.Aisle, 4, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_BAY, CyclCntLocations.Bay, 2, False))

            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_COUNTED, CyclCntLocations.Counted))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_COUNTDATE, CyclCntLocations.CountDate, False))

            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_STATUS, CyclCntLocations.Status, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_ISFIRST, CyclCntLocations.IsFirst))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_ISLAST, CyclCntLocations.IsLast))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_TIMESTAMP, CyclCntLocations.TimeStamp, False))

            Results = (SqlCmd.ExecuteNonQuery() > 0)

        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocations_UpdateByRecId ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Updates the row or rows selected by warehouse, aisle and bay. RecId, the master id, IsFirst
    ''' and IsLast are not sent, so only the counted flag, count date, status and time stamp values
    ''' come from the object.
    ''' </summary>
    Public Shared Function _CycleCountLocations_UpdateByAisle_Bay(ByVal SqlCmd As SqlCommand, ByVal CyclCntLocations As CycleCountLocations, ByRef ErrorMsg As String) As Boolean
        Dim Results As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)

        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = UPDATE_CycleCountLocations_ByAisleBay


            'WAREHOUSE	ASILE	BAY
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_WAREHOUSE, CyclCntLocations.Warehouse, 4, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_AISLE, CyclCntLocations.Aisle, 4, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_BAY, CyclCntLocations.Bay, 2, False))

            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_COUNTED, CyclCntLocations.Counted))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTLOCS_COUNTDATE, CyclCntLocations.CountDate, False))

            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTDTL_STATUS, CyclCntLocations.Status, 20, False))
            SqlCmd.Parameters.Add(AsSqlParameter(FLD_CYCLCNTMSTR_TIMESTAMP, CyclCntLocations.TimeStamp, False))

            Results = (SqlCmd.ExecuteNonQuery() > 0)

        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocations_UpdateByRecId ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function
    ''' <summary>
    ''' Builds aisle and bay totals from SELECT_CycleCountLocationsCounts on a connection it opens
    ''' itself; each row carries a bay total and a counted-bay total. Counted bays from every row
    ''' are summed, and a row adds one counted aisle when its two totals are equal. Example: rows
    ''' (10 bays, 10 counted) and (8 bays, 5 counted) give BaysCounted 15 and AislesCounted 1. A row
    ''' with 0 bays and 0 counted is also credited as an aisle.
    ''' </summary>
    Public Shared Function _CountStats(ByRef Stats As LocationCountStats) As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Dim Results As Boolean
        Dim countedBayCnt As Integer = 0
        Dim AislesCounted As Integer = 0
        Dim BaysCounted As Integer = 0

        Try
            Using oConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(GetConnString())
                If (ConnectionOpen(oConn, "")) Then

                    Dim oCmd As SqlClient.SqlCommand = oConn.CreateCommand()
                    oCmd.Parameters.Clear()
                    oCmd.CommandText = SELECT_CycleCountLocationsCounts
                    Using dr As SqlDataReader = oCmd.ExecuteReader()
                        Try
                            Do While dr.Read()
                                Dim bayCnt As Integer = GetIntegerValue(dr(FLD_CYCLCNTLOCS_BAYCNT), 0)
                                countedBayCnt = GetIntegerValue(dr(FLD_CYCLCNTLOCS_AISLECOUNT), 0)
                                BaysCounted += countedBayCnt
                                If bayCnt = countedBayCnt Then
                                    AislesCounted += 1
                                End If
                            Loop
                            ' Set only after every row has been read. A connection that fails to
                            ' open leaves Results at its default of False.
                            Results = True
                        Catch ex As Exception
                            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocations_GetBy_AisleBay ERROR", ex.Message + vbCrLf + ex.ToString())
                            Results = False
                        End Try
                    End Using
                End If
            End Using
            ' Runs whether or not the connection opened and whether or not the read failed. Stats
            ' is created if the caller passed Nothing, and it always receives the totals gathered
            ' so far: zero when nothing was read, partial when reading stopped midway. The return
            ' value, not Stats, tells whether the numbers are complete. Aisles and Bays in Stats
            ' are left untouched.
            If Stats Is Nothing Then Stats = New DBManagerLocal.LocationCountStats
            Stats.AislesCounted = AislesCounted
            Stats.BaysCounted = BaysCounted
        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountLocations_Insert ERROR", ex.Message + vbCrLf + ex.ToString())
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Empties the locations table. Like _CycleCountMstr_DeleteAll, it accepts zero deleted rows as
    ''' success.
    ''' </summary>
    Public Shared Function _CycleCountLocations_DeleteAll(ByVal SqlCmd As SqlCommand, ByRef ErrorMsg As String) As Boolean
        Dim DefaultDate As DateTime = New Date(1901, 1, 1)
        Dim Results As Boolean
        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = DELETE_CycleCountLocations_All
            Results = (SqlCmd.ExecuteNonQuery() > -1)
        Catch ex As Exception
            Results = False
            AppLogger.LogMsg(LogLevel.Error, "DBManager: _CycleCountMstr_Update ERROR", ex.Message + vbCrLf + ex.ToString())
            ErrorMsg = ex.Message
        End Try
        Return Results
    End Function

    ''' <summary>
    ''' Opens a connection on the given string only to check that it can be opened, logs the outcome
    ''' and returns the Boolean boxed as an Object. ConnectionOpen absorbs failures to open, but the
    ''' SqlConnection constructor rejects a malformed connection string outside any Try, so that
    ''' case reaches the caller as an exception.
    ''' </summary>
    Friend Shared Function TestConnection(ByVal ConnString As String) As Object
        Dim Results As Boolean = False
        Using oConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnString)
            Results = ConnectionOpen(oConn)
            oConn.Close()
        End Using
        AppLogger.LogMsg(LogLevel.Info, "TestConnection Result: {0}", Results.ToString())
        Return Results
    End Function

    ''' <summary>
    ''' Plain data holder for one location row, with public fields that the location readers and
    ''' writers above map one to one. The parameterless constructor leaves strings as Nothing, flags
    ''' as False and dates at year 1; _CycleCountLocations_Insert turns such a CountDate into 1
    ''' January 1901.
    ''' </summary>
    Public Class CycleCountLocations
        Public RecId As Long
        Public CyclCntMstrId As Integer
        Public Warehouse As String
        Public Aisle As String
        Public Bay As String
        Public Counted As Boolean
        Public CountDate As Date
        Public Status As String
        Public IsFirst As Boolean
        Public IsLast As Boolean

        Public TimeStamp As Date

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Copies every argument into the field of the same name, with no checks or trimming.
        ''' </summary>
        Public Sub New(ByVal RecId As Long, ByVal CyclCntMstrId As Integer, ByVal Warehouse As String, ByVal Aisle As String, ByVal Bay As String, ByVal Counted As Boolean,
                       ByVal CountDate As Date, ByVal Status As String, ByVal IsFirst As Boolean, ByVal IsLast As Boolean, ByVal TimeStamp As DateTime)
            MyBase.New()
            Me.RecId = RecId
            Me.CyclCntMstrId = CyclCntMstrId
            Me.Warehouse = Warehouse
            Me.Aisle = Aisle
            Me.Bay = Bay
            Me.Counted = Counted
            Me.CountDate = CountDate
            Me.Status = Status
            Me.IsFirst = IsFirst
            Me.IsLast = IsLast
            Me.TimeStamp = TimeStamp
        End Sub
    End Class
    ''' <summary>
    ''' Holds location totals. _CountStats fills only AislesCounted and BaysCounted, while Aisles
    ''' and Bays are set only through the two-argument constructor. A caller that compares counted
    ''' values against totals must therefore create the object with the totals before calling
    ''' _CountStats.
    ''' </summary>
    Public Class LocationCountStats
        Public Aisles As Integer
        Public AislesCounted As Integer
        Public Bays As Integer
        Public BaysCounted As Integer

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Takes the overall aisle and bay totals; the counted fields stay at 0 until _CountStats
        ''' fills them.
        ''' </summary>
        Public Sub New(ByVal AisleCnt As Integer, ByVal BaysCnt As Integer)
            MyBase.New()
            Aisles = AisleCnt
            Bays = BaysCnt
        End Sub

    End Class
#End Region

End Class

Option Strict Off
Option Explicit On

Partial Public Class dsGalaxyTrack
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CycleCountDetlDataTable
        Inherits Global.System.Data.TypedTableBase(Of CycleCountDetlRow)
        
        Private columnRecId As Global.System.Data.DataColumn
        
        Private columnHJEntryId As Global.System.Data.DataColumn
        
        Private columnLicensePlate As Global.System.Data.DataColumn
        
        Private columnHJ_WarehouseId As Global.System.Data.DataColumn
        
        Private columnHJ_Location As Global.System.Data.DataColumn
        
        Private columnHJ_CreateDate As Global.System.Data.DataColumn
        
        Private columnHJ_Type As Global.System.Data.DataColumn
        
        Private columnHJ_Tag_Id As Global.System.Data.DataColumn
        
        Private columnGT_Location As Global.System.Data.DataColumn
        
        Private columnExpectedLocation As Global.System.Data.DataColumn
        
        Private columnTagId As Global.System.Data.DataColumn
        
        Private columnFirstSeen As Global.System.Data.DataColumn
        
        Private columnLastSeen As Global.System.Data.DataColumn
        
        Private columnRSSI As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnTimeStamp As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HJ_LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHJ_Location
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HJ_CreateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHJ_CreateDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HJ_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHJ_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HJ_Tag_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHJ_Tag_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GT_LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGT_Location
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ExpectedLocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpectedLocation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TagIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FirstSeenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstSeen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LastSeenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastSeen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RSSIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRSSI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TimeStampColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimeStamp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CycleCountDetlRow
            Get
                Return CType(Me.Rows(index),CycleCountDetlRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CycleCountDetlRowChanging As CycleCountDetlRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CycleCountDetlRowChanged As CycleCountDetlRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CycleCountDetlRowDeleting As CycleCountDetlRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CycleCountDetlRowDeleted As CycleCountDetlRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddCycleCountDetlRow(ByVal row As CycleCountDetlRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddCycleCountDetlRow( _
                    ByVal RecId As Integer,  _
                    ByVal parentCycleCountMstrRowByCycleCountMstr_CycleCountDetl As CycleCountMstrRow,  _
                    ByVal HJEntryId As Integer,  _
                    ByVal LicensePlate As String,  _
                    ByVal HJ_WarehouseId As String,  _
                    ByVal HJ_Location As String,  _
                    ByVal HJ_CreateDate As Date,  _
                    ByVal HJ_Type As String,  _
                    ByVal HJ_Tag_Id As String,  _
                    ByVal GT_Location As String,  _
                    ByVal ExpectedLocation As String,  _
                    ByVal TagId As String,  _
                    ByVal FirstSeen As Date,  _
                    ByVal LastSeen As Date,  _
                    ByVal RSSI As Integer,  _
                    ByVal Status As String,  _
                    ByVal TimeStamp As Date) As CycleCountDetlRow
            Dim rowCycleCountDetlRow As CycleCountDetlRow = CType(Me.NewRow,CycleCountDetlRow)
            Dim columnValuesArray() As Object = New Object() {RecId, Nothing, HJEntryId, LicensePlate, HJ_WarehouseId, HJ_Location, HJ_CreateDate, HJ_Type, HJ_Tag_Id, GT_Location, ExpectedLocation, TagId, FirstSeen, LastSeen, RSSI, Status, TimeStamp}
            If (Not (parentCycleCountMstrRowByCycleCountMstr_CycleCountDetl) Is Nothing) Then
                columnValuesArray(1) = parentCycleCountMstrRowByCycleCountMstr_CycleCountDetl(0)
            End If
            rowCycleCountDetlRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCycleCountDetlRow)
            Return rowCycleCountDetlRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByLicensePlate(ByVal LicensePlate As String) As CycleCountDetlRow
            Return CType(Me.Rows.Find(New Object() {LicensePlate}),CycleCountDetlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CycleCountDetlDataTable = CType(MyBase.Clone,CycleCountDetlDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CycleCountDetlDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnRecId = MyBase.Columns("RecId")
            Me.columnCyclCntMstrId = MyBase.Columns("CyclCntMstrId")
            Me.columnHJEntryId = MyBase.Columns("HJEntryId")
            Me.columnLicensePlate = MyBase.Columns("LicensePlate")
            Me.columnHJ_WarehouseId = MyBase.Columns("HJ_WarehouseId")
            Me.columnHJ_Location = MyBase.Columns("HJ_Location")
            Me.columnHJ_CreateDate = MyBase.Columns("HJ_CreateDate")
            Me.columnHJ_Type = MyBase.Columns("HJ_Type")
            Me.columnHJ_Tag_Id = MyBase.Columns("HJ_Tag_Id")
            Me.columnGT_Location = MyBase.Columns("GT_Location")
            Me.columnExpectedLocation = MyBase.Columns("ExpectedLocation")
            Me.columnTagId = MyBase.Columns("TagId")
            Me.columnFirstSeen = MyBase.Columns("FirstSeen")
            Me.columnLastSeen = MyBase.Columns("LastSeen")
            Me.columnRSSI = MyBase.Columns("RSSI")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnTimeStamp = MyBase.Columns("TimeStamp")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnRecId = New Global.System.Data.DataColumn("RecId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecId)
            Me.columnCyclCntMstrId = New Global.System.Data.DataColumn("CyclCntMstrId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCyclCntMstrId)
            Me.columnHJEntryId = New Global.System.Data.DataColumn("HJEntryId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHJEntryId)
            Me.columnLicensePlate = New Global.System.Data.DataColumn("LicensePlate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicensePlate)
            Me.columnHJ_WarehouseId = New Global.System.Data.DataColumn("HJ_WarehouseId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHJ_WarehouseId)
            Me.columnHJ_Location = New Global.System.Data.DataColumn("HJ_Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHJ_Location)
            Me.columnHJ_CreateDate = New Global.System.Data.DataColumn("HJ_CreateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHJ_CreateDate)
            Me.columnHJ_Type = New Global.System.Data.DataColumn("HJ_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHJ_Type)
            Me.columnHJ_Tag_Id = New Global.System.Data.DataColumn("HJ_Tag_Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHJ_Tag_Id)
            Me.columnGT_Location = New Global.System.Data.DataColumn("GT_Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGT_Location)
            Me.columnExpectedLocation = New Global.System.Data.DataColumn("ExpectedLocation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpectedLocation)
            Me.columnTagId = New Global.System.Data.DataColumn("TagId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagId)
            Me.columnFirstSeen = New Global.System.Data.DataColumn("FirstSeen", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstSeen)
            Me.columnLastSeen = New Global.System.Data.DataColumn("LastSeen", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastSeen)
            Me.columnRSSI = New Global.System.Data.DataColumn("RSSI", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnTimeStamp = New Global.System.Data.DataColumn("TimeStamp", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeStamp)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnLicensePlate}, true))
            Me.columnRecId.AutoIncrementSeed = -1
            Me.columnRecId.AutoIncrementStep = -1
            Me.columnRecId.AllowDBNull = false
            Me.columnCyclCntMstrId.AllowDBNull = false
            Me.columnHJEntryId.AllowDBNull = false
            Me.columnLicensePlate.AllowDBNull = false
            Me.columnLicensePlate.Unique = true
            Me.columnLicensePlate.MaxLength = 22
            Me.columnHJ_WarehouseId.MaxLength = 10
            Me.columnHJ_Location.MaxLength = 30
            Me.columnHJ_Type.MaxLength = 10
            Me.columnHJ_Tag_Id.MaxLength = 30
            Me.columnGT_Location.MaxLength = 10
            Me.columnExpectedLocation.MaxLength = 1
            Me.columnTagId.MaxLength = 30
            Me.columnStatus.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewCycleCountDetlRow() As CycleCountDetlRow
            Return CType(Me.NewRow,CycleCountDetlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CycleCountDetlRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CycleCountDetlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CycleCountDetlRowChanged(Me, New CycleCountDetlRowChangeEvent(CType(e.Row,CycleCountDetlRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CycleCountDetlRowChanging(Me, New CycleCountDetlRowChangeEvent(CType(e.Row,CycleCountDetlRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CycleCountDetlRowDeleted(Me, New CycleCountDetlRowChangeEvent(CType(e.Row,CycleCountDetlRow), e.Action))
        End Sub
        
    End Class
    
End Class

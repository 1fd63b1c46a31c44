Option Strict Off
Option Explicit On

Partial Public Class dsGalaxyTrack
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HighJumpDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of HighJumpDataRow)
        
        Private jGRcWDVQq9 As Global.System.Data.DataColumn
        
        Private tTEcTlWFUL As Global.System.Data.DataColumn
        
        Private MohckVe9c8 As Global.System.Data.DataColumn
        
        Private VX4cSI4Opf As Global.System.Data.DataColumn
        
        Private MpkcemSIIY As Global.System.Data.DataColumn
        
        Private sSEcB53DOO As Global.System.Data.DataColumn
        
        Private Rx3cD4Jxid As Global.System.Data.DataColumn
        
        Private Ef8cCSM4Nx As Global.System.Data.DataColumn
        
        Private qRgc3hkvoG As Global.System.Data.DataColumn
        
        Private DGhcMR6lxZ As Global.System.Data.DataColumn
        
        Private pKdc5XtNn0 As Global.System.Data.DataColumn
        
        Private SlVcqo7tNI As Global.System.Data.DataColumn
        
        Private MIjcHpnYZb As Global.System.Data.DataColumn
        
        Private frNcaXjRPu As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event HighJumpDataRowChanged As HighJumpDataRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event HighJumpDataRowDeleting As HighJumpDataRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event HighJumpDataRowDeleted As HighJumpDataRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddHighJumpDataRow(ByVal row As HighJumpDataRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddHighJumpDataRow( _
                    ByVal RecordCreateDate As Date,  _
                    ByVal Processed As String,  _
                    ByVal ErrMsg As String,  _
                    ByVal ProcessDate As Date,  _
                    ByVal DateTimeScanned As Date,  _
                    ByVal WhId As String,  _
                    ByVal HuId As String,  _
                    ByVal Aisle As String,  _
                    ByVal Bay As String,  _
                    ByVal Level As String,  _
                    ByVal LocationId As String,  _
                    ByVal GalaxyLocation As String,  _
                    ByVal TagId As String) As HighJumpDataRow
            Dim rowHighJumpDataRow As HighJumpDataRow = CType(Me.NewRow,HighJumpDataRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, RecordCreateDate, Processed, ErrMsg, ProcessDate, DateTimeScanned, WhId, HuId, Aisle, Bay, Level, LocationId, GalaxyLocation, TagId}
            rowHighJumpDataRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHighJumpDataRow)
            Return rowHighJumpDataRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByRecId(ByVal RecId As Integer) As HighJumpDataRow
            Return CType(Me.Rows.Find(New Object() {RecId}),HighJumpDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HighJumpDataDataTable = CType(MyBase.Clone,HighJumpDataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HighJumpDataDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.jGRcWDVQq9 = MyBase.Columns("RecId")
            Me.tTEcTlWFUL = MyBase.Columns("RecordCreateDate")
            Me.MohckVe9c8 = MyBase.Columns("Processed")
            Me.VX4cSI4Opf = MyBase.Columns("ErrMsg")
            Me.MpkcemSIIY = MyBase.Columns("ProcessDate")
            Me.sSEcB53DOO = MyBase.Columns("DateTimeScanned")
            Me.Rx3cD4Jxid = MyBase.Columns("WhId")
            Me.Ef8cCSM4Nx = MyBase.Columns("HuId")
            Me.qRgc3hkvoG = MyBase.Columns("Aisle")
            Me.DGhcMR6lxZ = MyBase.Columns("Bay")
            Me.pKdc5XtNn0 = MyBase.Columns("Level")
            Me.SlVcqo7tNI = MyBase.Columns("LocationId")
            Me.MIjcHpnYZb = MyBase.Columns("GalaxyLocation")
            Me.frNcaXjRPu = MyBase.Columns("TagId")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.jGRcWDVQq9 = New Global.System.Data.DataColumn("RecId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.jGRcWDVQq9)
            Me.tTEcTlWFUL = New Global.System.Data.DataColumn("RecordCreateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.tTEcTlWFUL)
            Me.MohckVe9c8 = New Global.System.Data.DataColumn("Processed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.MohckVe9c8)
            Me.VX4cSI4Opf = New Global.System.Data.DataColumn("ErrMsg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.VX4cSI4Opf)
            Me.MpkcemSIIY = New Global.System.Data.DataColumn("ProcessDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.MpkcemSIIY)
            Me.sSEcB53DOO = New Global.System.Data.DataColumn("DateTimeScanned", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.sSEcB53DOO)
            Me.Rx3cD4Jxid = New Global.System.Data.DataColumn("WhId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.Rx3cD4Jxid)
            Me.Ef8cCSM4Nx = New Global.System.Data.DataColumn("HuId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.Ef8cCSM4Nx)
            Me.qRgc3hkvoG = New Global.System.Data.DataColumn("Aisle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.qRgc3hkvoG)
            Me.DGhcMR6lxZ = New Global.System.Data.DataColumn("Bay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.DGhcMR6lxZ)
            Me.pKdc5XtNn0 = New Global.System.Data.DataColumn("Level", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.pKdc5XtNn0)
            Me.SlVcqo7tNI = New Global.System.Data.DataColumn("LocationId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.SlVcqo7tNI)
            Me.MIjcHpnYZb = New Global.System.Data.DataColumn("GalaxyLocation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.MIjcHpnYZb)
            Me.frNcaXjRPu = New Global.System.Data.DataColumn("TagId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.frNcaXjRPu)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Dynamic_Constraint1", New Global.System.Data.DataColumn() {Me.jGRcWDVQq9}, true))
            Me.jGRcWDVQq9.AutoIncrement = true
            Me.jGRcWDVQq9.AutoIncrementSeed = -1
            Me.jGRcWDVQq9.AutoIncrementStep = -1
            Me.jGRcWDVQq9.AllowDBNull = false
            Me.jGRcWDVQq9.ReadOnly = true
            Me.jGRcWDVQq9.Unique = true
            Me.MohckVe9c8.MaxLength = 1
            Me.VX4cSI4Opf.MaxLength = 250
            Me.Rx3cD4Jxid.MaxLength = 10
            Me.Ef8cCSM4Nx.MaxLength = 22
            Me.qRgc3hkvoG.MaxLength = 3
            Me.DGhcMR6lxZ.MaxLength = 2
            Me.pKdc5XtNn0.MaxLength = 2
            Me.SlVcqo7tNI.MaxLength = 30
            Me.MIjcHpnYZb.MaxLength = 10
            Me.frNcaXjRPu.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewHighJumpDataRow() As HighJumpDataRow
            Return CType(Me.NewRow,HighJumpDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HighJumpDataRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HighJumpDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HighJumpDataRowChanged(Me, New HighJumpDataRowChangeEvent(CType(e.Row,HighJumpDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HighJumpDataRowChanging(Me, New HighJumpDataRowChangeEvent(CType(e.Row,HighJumpDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HighJumpDataRowDeleted(Me, New HighJumpDataRowChangeEvent(CType(e.Row,HighJumpDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HighJumpDataRowDeleting(Me, New HighJumpDataRowChangeEvent(CType(e.Row,HighJumpDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveHighJumpDataRow(ByVal row As HighJumpDataRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsGalaxyTrack = New dsGalaxyTrack()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "HighJumpDataDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CycleCountMstrDataTable
        Inherits Global.System.Data.TypedTableBase(Of CycleCountMstrRow)
        
        Private columnRecId As Global.System.Data.DataColumn
        
        Private columnOpenDate As Global.System.Data.DataColumn
        
        Private columnCloseDate As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnLicensePlateCnt As Global.System.Data.DataColumn
        
        Private columnOther1 As Global.System.Data.DataColumn
        
        Private columnOther2 As Global.System.Data.DataColumn
        
        Private columnOther3 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CycleCountMstr"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RecIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OpenDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpenDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CloseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCloseDate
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
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LicensePlateCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicensePlateCnt
            End Get
        End Property
        
    End Class
    
End Class

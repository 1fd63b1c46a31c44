Option Strict Off
Option Explicit On

Partial Public Class dsGalaxyTrack
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CycleCountMstrDataTable
        Inherits Global.System.Data.TypedTableBase(Of CycleCountMstrRow)
        
        Private columnLicensePlateMatched As Global.System.Data.DataColumn
        
        Private columnTimeStamp As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LicensePlateMatchedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicensePlateMatched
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked deleted that have not yet been accepted, so this
                ' can be larger than the number of live sessions.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CycleCountMstrRow
            Get
                ' An index outside 0 to Count - 1 throws IndexOutOfRangeException.
                Return CType(Me.Rows(index),CycleCountMstrRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CycleCountMstrRowChanging As CycleCountMstrRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CycleCountMstrRowChanged As CycleCountMstrRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CycleCountMstrRowDeleting As CycleCountMstrRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CycleCountMstrRowDeleted As CycleCountMstrRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddCycleCountMstrRow(ByVal row As CycleCountMstrRow)
            ' The row must come from NewCycleCountMstrRow on this table. A row that already
            ' belongs to another table throws ArgumentException.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddCycleCountMstrRow(ByVal RecId As Integer, ByVal OpenDate As Date, ByVal CloseDate As Date, ByVal Status As String, ByVal State As String, ByVal LicensePlateCnt As Integer, ByVal LicensePlateMatched As Integer, ByVal TimeStamp As Date, ByVal Comment As String) As CycleCountMstrRow
            Dim rowCycleCountMstrRow As CycleCountMstrRow = Nothing
            If bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.w0PhEkdNsi(388) Then
            Else
                rowCycleCountMstrRow = CType(Me.NewRow,CycleCountMstrRow)
                ' The array order must match the column order that InitClass adds. Reordering
                ' either side shifts each value into the wrong column, or throws if the types do
                ' not fit.
                Dim columnValuesArray() As Object = New Object() {RecId, OpenDate, CloseDate, Status, State, LicensePlateCnt, LicensePlateMatched, TimeStamp, Comment}
                rowCycleCountMstrRow.ItemArray = columnValuesArray
            End If
            ' The constraints are checked here and the row events fire here, so a duplicate or
            ' null RecId throws at this call.
            Me.Rows.Add(rowCycleCountMstrRow)
            Return rowCycleCountMstrRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByRecId(ByVal RecId As Integer) As CycleCountMstrRow
            ' This returns Nothing when no row has that RecId, so callers must check the result
            ' before using it.
            Return CType(Me.Rows.Find(New Object() {RecId}),CycleCountMstrRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema into a new instance. InitVars then loads the column
            ' fields from the clone's own Columns collection, so the typed accessors on the copy
            ' point at the copy's columns.
            Dim cln As CycleCountMstrDataTable = CType(MyBase.Clone,CycleCountMstrDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Clone and Copy call this to get the typed table, so their result can be cast back to
            ' CycleCountMstrDataTable.
            Return New CycleCountMstrDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            If bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.w0PhEkdNsi(392) Then
                ' Each lookup passes the same argument that InitClass used for that column. A name
                ' with no match returns Nothing and leaves the field empty instead of throwing.
                Me.columnRecId = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18638))
                Me.columnOpenDate = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18652))
                Me.columnCloseDate = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18672))
                Me.columnStatus = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18694))
                Me.columnState = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18710))
                Me.columnLicensePlateCnt = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18724))
                Me.columnLicensePlateMatched = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18758))
                Me.columnTimeStamp = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18800))
                Me.columnComment = MyBase.Columns(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18822))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            If bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.w0PhEkdNsi(396) Then
            Else
                ' The order in which columns are added here sets their positions in ItemArray,
                ' which AddCycleCountMstrRow relies on.
                Me.columnRecId = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18638), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnRecId)
                Me.columnOpenDate = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18652), GetType(Date), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnOpenDate)
                Me.columnCloseDate = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18672), GetType(Date), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnCloseDate)
                Me.columnStatus = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18694), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnStatus)
                Me.columnState = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18710), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnState)
                Me.columnLicensePlateCnt = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18724), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnLicensePlateCnt)
                Me.columnLicensePlateMatched = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18758), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnLicensePlateMatched)
                Me.columnTimeStamp = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18800), GetType(Date), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnTimeStamp)
                Me.columnComment = New Global.System.Data.DataColumn(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(18822), GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnComment)
                ' Passing true makes RecId the primary key. FindByRecId depends on it, because
                ' Rows.Find throws MissingPrimaryKeyException on a table that has no primary key.
                Me.Constraints.Add(New Global.System.Data.UniqueConstraint(bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(107630), New Global.System.Data.DataColumn() {Me.columnRecId}, true))
                ' With a seed and step of -1, any keys generated once auto-increment is on run -1,
                ' -2, -3 and so on. They stay below zero, clear of positive ids already loaded
                ' into the table.
                Me.columnRecId.AutoIncrementSeed = -1
                Me.columnRecId.AutoIncrementStep = -1
                ' With these two settings a null or repeated RecId is rejected when the row is
                ' added or edited. Adding a second row with RecId 5 raises a ConstraintException.
                Me.columnRecId.AllowDBNull = false
                Me.columnRecId.Unique = true
                ' Status and State are capped at 20 characters and Comment at 500. Assigning a
                ' longer string throws instead of truncating it.
                Me.columnStatus.MaxLength = 20
                Me.columnState.MaxLength = 20
                Me.columnComment.MaxLength = 500
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewCycleCountMstrRow() As CycleCountMstrRow
            ' The new row is detached. It gets no constraint checks and no events until it is
            ' passed to AddCycleCountMstrRow.
            Return CType(Me.NewRow,CycleCountMstrRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' This override makes NewRow build CycleCountMstrRow objects, which is why the CType
            ' casts on NewRow results succeed.
            Return New CycleCountMstrRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CycleCountMstrRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base method runs first, so handlers of the plain RowChanged event see the change
            ' before handlers of the typed event.
            MyBase.OnRowChanged(e)
            ' The typed event is raised only when it has a handler, so no event args are allocated
            ' otherwise.
            If (Not (Me.CycleCountMstrRowChangedEvent) Is Nothing) Then
                RaiseEvent CycleCountMstrRowChanged(Me, New CycleCountMstrRowChangeEvent(CType(e.Row,CycleCountMstrRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' An exception thrown by a Changing handler aborts the pending change to the row.
            MyBase.OnRowChanging(e)
            If (Not (Me.CycleCountMstrRowChangingEvent) Is Nothing) Then
                RaiseEvent CycleCountMstrRowChanging(Me, New CycleCountMstrRowChangeEvent(CType(e.Row,CycleCountMstrRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CycleCountMstrRowDeletedEvent) Is Nothing) Then
                RaiseEvent CycleCountMstrRowDeleted(Me, New CycleCountMstrRowChangeEvent(CType(e.Row,CycleCountMstrRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CycleCountMstrRowDeletingEvent) Is Nothing) Then
                RaiseEvent CycleCountMstrRowDeleting(Me, New CycleCountMstrRowChangeEvent(CType(e.Row,CycleCountMstrRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveCycleCountMstrRow(ByVal row As CycleCountMstrRow)
            ' Rows.Remove takes the row out of the table at once instead of marking it deleted, so
            ' no pending deletion remains for a later save.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' This builds the XML schema type for this table: an open sequence of elements plus
            ' two fixed attributes. It also makes sure the DataSet schema is present in xs.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' This instance is created only to read its Namespace and its serializable schema.
            Dim ds As dsGalaxyTrack = New dsGalaxyTrack()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(107656)
            ' A MinOccurs of 0 and an unbounded MaxOccurs let any number of elements from the
            ' first namespace appear, including none.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(107724)
            ' The second wildcard must appear exactly once, because MaxOccurs keeps its default of
            ' 1.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(107810)
            ' The attribute is fixed to the DataSet's own namespace, so serialized data must carry
            ' that value.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(107832)
            attribute2.FixedValue = bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(107908)
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Before adding, the schemas already in xs under the same target namespace are
            ' compared byte for byte with this one. The first identical match returns early, so
            ' the same schema is never added twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' The buffer is emptied before each candidate is written, so bytes left
                        ' from an earlier, longer schema do not remain in it.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different lengths cannot match, so the byte loop runs only
                        ' when the lengths are equal.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop stops at the first differing byte. Reaching the end of s1
                            ' therefore means every byte was equal.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed even when the method returns early from inside the
                    ' loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Control reaches this point when no identical schema was found, including when xs
            ' held nothing under that namespace.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CycleCountDetlDataTable
        Inherits Global.System.Data.TypedTableBase(Of CycleCountDetlRow)
        
        Private columnCyclCntMstrId As Global.System.Data.DataColumn
        
        Private columnField6 As Global.System.Data.DataColumn
        
        Private columnField7 As Global.System.Data.DataColumn
        
        Private columnField8 As Global.System.Data.DataColumn
        
        Private columnField9 As Global.System.Data.DataColumn
        
        Private columnField10 As Global.System.Data.DataColumn
        
        Private columnField11 As Global.System.Data.DataColumn
        
        Private columnField12 As Global.System.Data.DataColumn
        
        Private columnField13 As Global.System.Data.DataColumn
        
        Private columnField14 As Global.System.Data.DataColumn
        
        Private columnField15 As Global.System.Data.DataColumn
        
        Private columnField16 As Global.System.Data.DataColumn
        
        Private columnField17 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Y3ppf2oWPbNOX81mCV.Nb7WSxYShjvr3kq1CK.SLV0fFIsptsZtjvFft17
            Me.TableName = bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(31426)
            ' BeginInit and EndInit bracket the setup, so columns and constraints are built as a
            ' single initialization step.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' On deserialization the base constructor restores the columns from the stream, so
            ' only InitVars runs here. Calling InitClass as well would add every column a second
            ' time and raise DuplicateNameException.
            MyBase.New(info, context)
            Y3ppf2oWPbNOX81mCV.Nb7WSxYShjvr3kq1CK.SLV0fFIsptsZtjvFft17
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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
        Public ReadOnly Property CyclCntMstrIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCyclCntMstrId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HJEntryIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHJEntryId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LicensePlateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicensePlate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HJ_WarehouseIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHJ_WarehouseId
            End Get
        End Property
        
    End Class
    
End Class

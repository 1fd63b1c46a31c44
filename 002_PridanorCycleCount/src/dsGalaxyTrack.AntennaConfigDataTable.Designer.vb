Option Strict Off
Option Explicit On

Partial Public Class dsGalaxyTrack
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class AntennaConfigDataTable
        Inherits Global.System.Data.TypedTableBase(Of AntennaConfigRow)
        
        Private columnAntennaConfiguration As Global.System.Data.DataColumn
        
        Private columnReader1Ant1Enabled As Global.System.Data.DataColumn
        
        Private columnReader1Ant1Pwr As Global.System.Data.DataColumn
        
        Private columnReader1Ant1Sens As Global.System.Data.DataColumn
        
        Private columnReader1Ant2Enabled As Global.System.Data.DataColumn
        
        Private columnReader1Ant2Pwr As Global.System.Data.DataColumn
        
        Private columnReader1Ant2Sens As Global.System.Data.DataColumn
        
        Private columnReader1Ant3Enabled As Global.System.Data.DataColumn
        
        Private columnReader1Ant3Pwr As Global.System.Data.DataColumn
        
        Private columnReader1Ant3Sens As Global.System.Data.DataColumn
        
        Private columnReader1Ant4Enabled As Global.System.Data.DataColumn
        
        Private columnReader1Ant4Pwr As Global.System.Data.DataColumn
        
        Private columnReader1Ant4Sens As Global.System.Data.DataColumn
        
        Private columnReader2Ant1Enabled As Global.System.Data.DataColumn
        
        Private columnReader2Ant1Pwr As Global.System.Data.DataColumn
        
        Private columnReader2Ant1Sens As Global.System.Data.DataColumn
        
        Private columnReader2Ant2Enabled As Global.System.Data.DataColumn
        
        Private columnReader2Ant2Pwr As Global.System.Data.DataColumn
        
        Private columnReader2Ant2Sens As Global.System.Data.DataColumn
        
        Private columnReader2Ant3Enabled As Global.System.Data.DataColumn
        
        Private columnReader2Ant3Pwr As Global.System.Data.DataColumn
        
        Private columnReader2Ant3Sens As Global.System.Data.DataColumn
        
        Private columnReader2Ant4Enabled As Global.System.Data.DataColumn
        
        Private columnReader2Ant4Pwr As Global.System.Data.DataColumn
        
        Private columnReader2Ant4Sens As Global.System.Data.DataColumn
        
        Private columnReader3Ant1Enabled As Global.System.Data.DataColumn
        
        Private columnReader3Ant1Pwr As Global.System.Data.DataColumn
        
        Private columnReader3Ant1Sens As Global.System.Data.DataColumn
        
        Private columnReader3Ant2Enabled As Global.System.Data.DataColumn
        
        Private columnReader3Ant2Pwr As Global.System.Data.DataColumn
        
        Private columnReader3Ant2Sens As Global.System.Data.DataColumn
        
        Private columnReader3Ant3Enabled As Global.System.Data.DataColumn
        
        Private columnReader3Ant3Pwr As Global.System.Data.DataColumn
        
        Private columnReader3Ant3Sens As Global.System.Data.DataColumn
        
        Private columnReader3Ant4Enabled As Global.System.Data.DataColumn
        
        Private columnReader3Ant4Pwr As Global.System.Data.DataColumn
        
        Private columnReader3Ant4Sens As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Y3ppf2oWPbNOX81mCV.Nb7WSxYShjvr3kq1CK.SLV0fFIsptsZtjvFft17
            Me.TableName = bqPHZg8UgLTUTA2vnh.rGEd1ajW6vdv2b6RNi.Uojh0nlU1K(31498)
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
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
        Public ReadOnly Property AntennaConfigurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAntennaConfiguration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant1EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant1Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant1PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant1Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant1SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant1Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant2EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant2Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant2PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant2Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant2SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant2Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant3EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant3Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant3PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant3Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant3SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant3Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant4EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant4Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant4PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant4Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader1Ant4SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader1Ant4Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant1EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant1Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant1PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant1Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant1SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant1Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant2EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant2Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant2PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant2Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant2SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant2Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant3EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant3Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant3PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant3Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant3SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant3Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant4EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant4Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant4PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant4Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader2Ant4SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader2Ant4Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant1EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant1Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant1PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant1Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant1SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant1Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant2EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant2Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant2PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant2Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant2SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant2Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant3EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant3Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant3PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant3Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant3SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant3Sens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant4EnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant4Enabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant4PwrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant4Pwr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Reader3Ant4SensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReader3Ant4Sens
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AntennaConfigRow
            Get
                Return CType(Me.Rows(index),AntennaConfigRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event AntennaConfigRowChanging As AntennaConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event AntennaConfigRowChanged As AntennaConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event AntennaConfigRowDeleting As AntennaConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event AntennaConfigRowDeleted As AntennaConfigRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddAntennaConfigRow(ByVal row As AntennaConfigRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddAntennaConfigRow(ByVal parentAisleAntennaConfigRowByAisleAntennaConfig_AntennaConfig As AisleAntennaConfigRow, ByVal Reader1Ant1Enabled As Byte, ByVal Reader1Ant1Pwr As Double, ByVal Reader1Ant1Sens As Integer, ByVal Reader1Ant2Enabled As Byte, ByVal Reader1Ant2Pwr As Double, ByVal Reader1Ant2Sens As Integer, ByVal Reader1Ant3Enabled As Byte, ByVal Reader1Ant3Pwr As Double, ByVal Reader1Ant3Sens As Integer, ByVal Reader1Ant4Enabled As Byte, ByVal Reader1Ant4Pwr As Double, ByVal Reader1Ant4Sens As Integer, ByVal Reader2Ant1Enabled As Byte, ByVal Reader2Ant1Pwr As Double, ByVal Reader2Ant1Sens As Integer, ByVal Reader2Ant2Enabled As Byte, ByVal Reader2Ant2Pwr As Double, ByVal Reader2Ant2Sens As Integer, ByVal Reader2Ant3Enabled As Byte, ByVal Reader2Ant3Pwr As Double, ByVal Reader2Ant3Sens As Integer, ByVal Reader2Ant4Enabled As Byte, ByVal Reader2Ant4Pwr As Double, ByVal Reader2Ant4Sens As Integer, ByVal Reader3Ant1Enabled As Byte, ByVal Reader3Ant1Pwr As Double, ByVal Reader3Ant1Sens As Integer, ByVal Reader3Ant2Enabled As Byte, ByVal Reader3Ant2Pwr As Double, ByVal Reader3Ant2Sens As Integer, ByVal Reader3Ant3Enabled As Byte, ByVal Reader3Ant3Pwr As Double, ByVal Reader3Ant3Sens As Integer, ByVal Reader3Ant4Enabled As Byte, ByVal Reader3Ant4Pwr As Double, ByVal Reader3Ant4Sens As Integer) As AntennaConfigRow
            Dim rowAntennaConfigRow As AntennaConfigRow = CType(Me.NewRow,AntennaConfigRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Reader1Ant1Enabled, Reader1Ant1Pwr, Reader1Ant1Sens, Reader1Ant2Enabled, Reader1Ant2Pwr, Reader1Ant2Sens, Reader1Ant3Enabled, Reader1Ant3Pwr, Reader1Ant3Sens, Reader1Ant4Enabled, Reader1Ant4Pwr, Reader1Ant4Sens, Reader2Ant1Enabled, Reader2Ant1Pwr, Reader2Ant1Sens, Reader2Ant2Enabled, Reader2Ant2Pwr, Reader2Ant2Sens, Reader2Ant3Enabled, Reader2Ant3Pwr, Reader2Ant3Sens, Reader2Ant4Enabled, Reader2Ant4Pwr, Reader2Ant4Sens, Reader3Ant1Enabled, Reader3Ant1Pwr, Reader3Ant1Sens, Reader3Ant2Enabled, Reader3Ant2Pwr, Reader3Ant2Sens, Reader3Ant3Enabled, Reader3Ant3Pwr, Reader3Ant3Sens, Reader3Ant4Enabled, Reader3Ant4Pwr, Reader3Ant4Sens}
            If (Not (parentAisleAntennaConfigRowByAisleAntennaConfig_AntennaConfig) Is Nothing) Then
                columnValuesArray(0) = parentAisleAntennaConfigRowByAisleAntennaConfig_AntennaConfig(1)
            End If
            rowAntennaConfigRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAntennaConfigRow)
            Return rowAntennaConfigRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByAntennaConfiguration(ByVal AntennaConfiguration As String) As AntennaConfigRow
            Return CType(Me.Rows.Find(New Object() {AntennaConfiguration}),AntennaConfigRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AntennaConfigDataTable = CType(MyBase.Clone,AntennaConfigDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AntennaConfigDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAntennaConfiguration = MyBase.Columns("AntennaConfiguration")
            Me.columnReader1Ant1Enabled = MyBase.Columns("Reader1Ant1Enabled")
            Me.columnReader1Ant1Pwr = MyBase.Columns("Reader1Ant1Pwr")
            Me.columnReader1Ant1Sens = MyBase.Columns("Reader1Ant1Sens")
            Me.columnReader1Ant2Enabled = MyBase.Columns("Reader1Ant2Enabled")
            Me.columnReader1Ant2Pwr = MyBase.Columns("Reader1Ant2Pwr")
            Me.columnReader1Ant2Sens = MyBase.Columns("Reader1Ant2Sens")
            Me.columnReader1Ant3Enabled = MyBase.Columns("Reader1Ant3Enabled")
            Me.columnReader1Ant3Pwr = MyBase.Columns("Reader1Ant3Pwr")
            Me.columnReader1Ant3Sens = MyBase.Columns("Reader1Ant3Sens")
            Me.columnReader1Ant4Enabled = MyBase.Columns("Reader1Ant4Enabled")
            Me.columnReader1Ant4Pwr = MyBase.Columns("Reader1Ant4Pwr")
            Me.columnReader1Ant4Sens = MyBase.Columns("Reader1Ant4Sens")
            Me.columnReader2Ant1Enabled = MyBase.Columns("Reader2Ant1Enabled")
            Me.columnReader2Ant1Pwr = MyBase.Columns("Reader2Ant1Pwr")
            Me.columnReader2Ant1Sens = MyBase.Columns("Reader2Ant1Sens")
            Me.columnReader2Ant2Enabled = MyBase.Columns("Reader2Ant2Enabled")
            Me.columnReader2Ant2Pwr = MyBase.Columns("Reader2Ant2Pwr")
            Me.columnReader2Ant2Sens = MyBase.Columns("Reader2Ant2Sens")
            Me.columnReader2Ant3Enabled = MyBase.Columns("Reader2Ant3Enabled")
            Me.columnReader2Ant3Pwr = MyBase.Columns("Reader2Ant3Pwr")
            Me.columnReader2Ant3Sens = MyBase.Columns("Reader2Ant3Sens")
            Me.columnReader2Ant4Enabled = MyBase.Columns("Reader2Ant4Enabled")
            Me.columnReader2Ant4Pwr = MyBase.Columns("Reader2Ant4Pwr")
            Me.columnReader2Ant4Sens = MyBase.Columns("Reader2Ant4Sens")
            Me.columnReader3Ant1Enabled = MyBase.Columns("Reader3Ant1Enabled")
            Me.columnReader3Ant1Pwr = MyBase.Columns("Reader3Ant1Pwr")
            Me.columnReader3Ant1Sens = MyBase.Columns("Reader3Ant1Sens")
            Me.columnReader3Ant2Enabled = MyBase.Columns("Reader3Ant2Enabled")
            Me.columnReader3Ant2Pwr = MyBase.Columns("Reader3Ant2Pwr")
            Me.columnReader3Ant2Sens = MyBase.Columns("Reader3Ant2Sens")
            Me.columnReader3Ant3Enabled = MyBase.Columns("Reader3Ant3Enabled")
            Me.columnReader3Ant3Pwr = MyBase.Columns("Reader3Ant3Pwr")
            Me.columnReader3Ant3Sens = MyBase.Columns("Reader3Ant3Sens")
            Me.columnReader3Ant4Enabled = MyBase.Columns("Reader3Ant4Enabled")
            Me.columnReader3Ant4Pwr = MyBase.Columns("Reader3Ant4Pwr")
            Me.columnReader3Ant4Sens = MyBase.Columns("Reader3Ant4Sens")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAntennaConfiguration = MyBase.Columns.Add("AntennaConfiguration", GetType(String))
            Me.columnReader1Ant1Enabled = MyBase.Columns.Add("Reader1Ant1Enabled", GetType(Byte))
            Me.columnReader1Ant1Pwr = MyBase.Columns.Add("Reader1Ant1Pwr", GetType(Double))
            Me.columnReader1Ant1Sens = MyBase.Columns.Add("Reader1Ant1Sens", GetType(Integer))
            Me.columnReader1Ant2Enabled = MyBase.Columns.Add("Reader1Ant2Enabled", GetType(Byte))
            Me.columnReader1Ant2Pwr = MyBase.Columns.Add("Reader1Ant2Pwr", GetType(Double))
            Me.columnReader1Ant2Sens = MyBase.Columns.Add("Reader1Ant2Sens", GetType(Integer))
            Me.columnReader1Ant3Enabled = MyBase.Columns.Add("Reader1Ant3Enabled", GetType(Byte))
            Me.columnReader1Ant3Pwr = MyBase.Columns.Add("Reader1Ant3Pwr", GetType(Double))
            Me.columnReader1Ant3Sens = MyBase.Columns.Add("Reader1Ant3Sens", GetType(Integer))
            Me.columnReader1Ant4Enabled = MyBase.Columns.Add("Reader1Ant4Enabled", GetType(Byte))
            Me.columnReader1Ant4Pwr = MyBase.Columns.Add("Reader1Ant4Pwr", GetType(Double))
            Me.columnReader1Ant4Sens = MyBase.Columns.Add("Reader1Ant4Sens", GetType(Integer))
            Me.columnReader2Ant1Enabled = MyBase.Columns.Add("Reader2Ant1Enabled", GetType(Byte))
            Me.columnReader2Ant1Pwr = MyBase.Columns.Add("Reader2Ant1Pwr", GetType(Double))
            Me.columnReader2Ant1Sens = MyBase.Columns.Add("Reader2Ant1Sens", GetType(Integer))
            Me.columnReader2Ant2Enabled = MyBase.Columns.Add("Reader2Ant2Enabled", GetType(Byte))
            Me.columnReader2Ant2Pwr = MyBase.Columns.Add("Reader2Ant2Pwr", GetType(Double))
            Me.columnReader2Ant2Sens = MyBase.Columns.Add("Reader2Ant2Sens", GetType(Integer))
            Me.columnReader2Ant3Enabled = MyBase.Columns.Add("Reader2Ant3Enabled", GetType(Byte))
            Me.columnReader2Ant3Pwr = MyBase.Columns.Add("Reader2Ant3Pwr", GetType(Double))
            Me.columnReader2Ant3Sens = MyBase.Columns.Add("Reader2Ant3Sens", GetType(Integer))
            Me.columnReader2Ant4Enabled = MyBase.Columns.Add("Reader2Ant4Enabled", GetType(Byte))
            Me.columnReader2Ant4Pwr = MyBase.Columns.Add("Reader2Ant4Pwr", GetType(Double))
            Me.columnReader2Ant4Sens = MyBase.Columns.Add("Reader2Ant4Sens", GetType(Integer))
            Me.columnReader3Ant1Enabled = MyBase.Columns.Add("Reader3Ant1Enabled", GetType(Byte))
            Me.columnReader3Ant1Pwr = MyBase.Columns.Add("Reader3Ant1Pwr", GetType(Double))
            Me.columnReader3Ant1Sens = MyBase.Columns.Add("Reader3Ant1Sens", GetType(Integer))
            Me.columnReader3Ant2Enabled = MyBase.Columns.Add("Reader3Ant2Enabled", GetType(Byte))
            Me.columnReader3Ant2Pwr = MyBase.Columns.Add("Reader3Ant2Pwr", GetType(Double))
            Me.columnReader3Ant2Sens = MyBase.Columns.Add("Reader3Ant2Sens", GetType(Integer))
            Me.columnReader3Ant3Enabled = MyBase.Columns.Add("Reader3Ant3Enabled", GetType(Byte))
            Me.columnReader3Ant3Pwr = MyBase.Columns.Add("Reader3Ant3Pwr", GetType(Double))
            Me.columnReader3Ant3Sens = MyBase.Columns.Add("Reader3Ant3Sens", GetType(Integer))
            Me.columnReader3Ant4Enabled = MyBase.Columns.Add("Reader3Ant4Enabled", GetType(Byte))
            Me.columnReader3Ant4Pwr = MyBase.Columns.Add("Reader3Ant4Pwr", GetType(Double))
            Me.columnReader3Ant4Sens = MyBase.Columns.Add("Reader3Ant4Sens", GetType(Integer))
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAntennaConfiguration}, true))
            Me.columnAntennaConfiguration.AllowDBNull = false
            Me.columnAntennaConfiguration.Unique = true
        End Sub
        
    End Class
    
End Class

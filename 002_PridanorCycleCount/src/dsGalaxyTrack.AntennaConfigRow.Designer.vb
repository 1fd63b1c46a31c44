Option Strict Off
Option Explicit On

Partial Public Class dsGalaxyTrack
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AntennaConfigRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant1Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant1SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(117070), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant1SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant2Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant2EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(117222), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant2EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant2Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant2PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(117380), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant2PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant2Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant2SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(117530), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant2SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant3Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant3EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(117682), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant3EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant3Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant3PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(117840), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant3PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant3Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant3SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(117990), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant3SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant4Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant4EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(118142), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant4EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant4Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant4PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(118300), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant4PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant4Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant4SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.ProtectedStrings.StringStore.GetString(118450), e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant4SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AisleAntennaConfigRow() As AisleAntennaConfigRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations(Global.ProtectedStrings.StringStore.GetString(31548))),AisleAntennaConfigRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations(Global.ProtectedStrings.StringStore.GetString(31548)))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant1EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant1EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant1EnabledNull()
            Me(Me.tableAntennaConfig.Reader1Ant1EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant1PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant1PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant1PwrNull()
            Me(Me.tableAntennaConfig.Reader1Ant1PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant1SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant1SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant1SensNull()
            Me(Me.tableAntennaConfig.Reader1Ant1SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant2EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant2EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant2EnabledNull()
            Me(Me.tableAntennaConfig.Reader1Ant2EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant2PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant2PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant2PwrNull()
            Me(Me.tableAntennaConfig.Reader1Ant2PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant2SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant2SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant2SensNull()
            Me(Me.tableAntennaConfig.Reader1Ant2SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant3EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant3EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant3EnabledNull()
            Me(Me.tableAntennaConfig.Reader1Ant3EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant3PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant3PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant3PwrNull()
            Me(Me.tableAntennaConfig.Reader1Ant3PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant3SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant3SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant3SensNull()
            Me(Me.tableAntennaConfig.Reader1Ant3SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant4EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant4EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant4EnabledNull()
            Me(Me.tableAntennaConfig.Reader1Ant4EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant4PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant4PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant4PwrNull()
            Me(Me.tableAntennaConfig.Reader1Ant4PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader1Ant4SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader1Ant4SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader1Ant4SensNull()
            Me(Me.tableAntennaConfig.Reader1Ant4SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant1EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant1EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant1EnabledNull()
            Me(Me.tableAntennaConfig.Reader2Ant1EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant1PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant1PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant1PwrNull()
            Me(Me.tableAntennaConfig.Reader2Ant1PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant1SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant1SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant1SensNull()
            Me(Me.tableAntennaConfig.Reader2Ant1SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant2EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant2EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant2EnabledNull()
            Me(Me.tableAntennaConfig.Reader2Ant2EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant2PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant2PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant2PwrNull()
            Me(Me.tableAntennaConfig.Reader2Ant2PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant2SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant2SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant2SensNull()
            Me(Me.tableAntennaConfig.Reader2Ant2SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant3EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant3EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant3EnabledNull()
            Me(Me.tableAntennaConfig.Reader2Ant3EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant3PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant3PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant3PwrNull()
            Me(Me.tableAntennaConfig.Reader2Ant3PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant3SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant3SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant3SensNull()
            Me(Me.tableAntennaConfig.Reader2Ant3SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant4EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant4EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant4EnabledNull()
            Me(Me.tableAntennaConfig.Reader2Ant4EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant4PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant4PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant4PwrNull()
            Me(Me.tableAntennaConfig.Reader2Ant4PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader2Ant4SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader2Ant4SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader2Ant4SensNull()
            Me(Me.tableAntennaConfig.Reader2Ant4SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader3Ant1EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader3Ant1EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader3Ant1EnabledNull()
            Me(Me.tableAntennaConfig.Reader3Ant1EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader3Ant1PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader3Ant1PwrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader3Ant1PwrNull()
            Me(Me.tableAntennaConfig.Reader3Ant1PwrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader3Ant1SensNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader3Ant1SensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader3Ant1SensNull()
            Me(Me.tableAntennaConfig.Reader3Ant1SensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader3Ant2EnabledNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader3Ant2EnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetReader3Ant2EnabledNull()
            Me(Me.tableAntennaConfig.Reader3Ant2EnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsReader3Ant2PwrNull() As Boolean
            Return Me.IsNull(Me.tableAntennaConfig.Reader3Ant2PwrColumn)
        End Function
        
    End Class
    
End Class

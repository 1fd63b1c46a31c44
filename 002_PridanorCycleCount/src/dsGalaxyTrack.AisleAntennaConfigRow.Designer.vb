Option Strict Off
Option Explicit On

Partial Public Class dsGalaxyTrack
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CycleCountDetlRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRSSINull()
            Me(Me.tableCycleCountDetl.RSSIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableCycleCountDetl.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetStatusNull()
            Me(Me.tableCycleCountDetl.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTimeStampNull() As Boolean
            Return Me.IsNull(Me.tableCycleCountDetl.TimeStampColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTimeStampNull()
            Me(Me.tableCycleCountDetl.TimeStampColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class AisleAntennaConfigRow
        Inherits Global.System.Data.DataRow
        
        Private tableAisleAntennaConfig As AisleAntennaConfigDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAisleAntennaConfig = CType(Me.Table,AisleAntennaConfigDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Aisle() As String
            Get
                Return CType(Me(Me.tableAisleAntennaConfig.AisleColumn),String)
            End Get
            Set
                Me(Me.tableAisleAntennaConfig.AisleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AntennaConfig() As String
            Get
                Return CType(Me(Me.tableAisleAntennaConfig.AntennaConfigColumn),String)
            End Get
            Set
                Me(Me.tableAisleAntennaConfig.AntennaConfigColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LastUpdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAisleAntennaConfig.LastUpdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column LastUpdate in table AisleAntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAisleAntennaConfig.LastUpdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLastUpdateNull() As Boolean
            Return Me.IsNull(Me.tableAisleAntennaConfig.LastUpdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLastUpdateNull()
            Me(Me.tableAisleAntennaConfig.LastUpdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetAntennaConfigRows() As AntennaConfigRow()
            If (Me.Table.ChildRelations("FK_AisleAntennaConfig_AntennaConfig") Is Nothing) Then
                Return New AntennaConfigRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_AisleAntennaConfig_AntennaConfig")),AntennaConfigRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class AntennaConfigRow
        Inherits Global.System.Data.DataRow
        
        Private tableAntennaConfig As AntennaConfigDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAntennaConfig = CType(Me.Table,AntennaConfigDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AntennaConfiguration() As String
            Get
                Return CType(Me(Me.tableAntennaConfig.AntennaConfigurationColumn),String)
            End Get
            Set
                Me(Me.tableAntennaConfig.AntennaConfigurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant1Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant1EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant1Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant1EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant1Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant1PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant1Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant1PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant1Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant1SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant1Sens in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant1SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant2Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant2EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant2Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant2EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant2Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant2PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant2Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant2PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant2Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant2SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant2Sens in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant2SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant3Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant3EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant3Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant3EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant3Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant3PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant3Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant3PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant3Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant3SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant3Sens in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant3SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant4Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant4EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant4Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant4EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant4Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant4PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant4Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant4PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader1Ant4Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader1Ant4SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader1Ant4Sens in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader1Ant4SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant1Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant1EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant1Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant1EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant1Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant1PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant1Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant1PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant1Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant1SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant1Sens in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant1SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant2Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant2EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant2Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant2EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant2Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant2PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant2Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant2PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant2Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant2SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant2Sens in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant2SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant3Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant3EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant3Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant3EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant3Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant3PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant3Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant3PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant3Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant3SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant3Sens in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant3SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant4Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant4EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant4Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant4EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant4Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant4PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant4Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant4PwrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader2Ant4Sens() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader2Ant4SensColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader2Ant4Sens in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader2Ant4SensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant1Enabled() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant1EnabledColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader3Ant1Enabled in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant1EnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Reader3Ant1Pwr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAntennaConfig.Reader3Ant1PwrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Reader3Ant1Pwr in table AntennaConfig is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAntennaConfig.Reader3Ant1PwrColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsGalaxyTrack
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AntennaConfigDataTable
        Inherits Global.System.Data.TypedTableBase(Of AntennaConfigRow)
        
        Private columnAntennaName As Global.System.Data.DataColumn
        
        Private columnAntennaNumber As Global.System.Data.DataColumn
        
        Private columnAntennaGain As Global.System.Data.DataColumn
        
        Private columnPhysicalPort As Global.System.Data.DataColumn
        
        Private columnReaderPort As Global.System.Data.DataColumn
        
        Private columnCountryCode As Global.System.Data.DataColumn
        
        Private columnEnableCarrier As Global.System.Data.DataColumn
        
        Private columnEnableDuplicateFilter As Global.System.Data.DataColumn
        
        Private columnTuneInventory As Global.System.Data.DataColumn
        
        Private columnToggleTarget As Global.System.Data.DataColumn
        
        Private columnSearchMode As Global.System.Data.DataColumn
        
        Private columnUseTagDetect As Global.System.Data.DataColumn
        
        Private columnTagDetectTimeout As Global.System.Data.DataColumn
        
        Private columnTagDetectTimeoutBehavior As Global.System.Data.DataColumn
        
        Private columnAntennaDwellTimeMSEC As Global.System.Data.DataColumn
        
        Private columnUseSingleShotADTime As Global.System.Data.DataColumn
        
        Private columnSingleShotADTimeMSEC As Global.System.Data.DataColumn
        
        Private columnAlwaysSingulateInDetect As Global.System.Data.DataColumn
        
        Private columnUseTagPopulationHint As Global.System.Data.DataColumn
        
        Private columnEstimatedTagPopulation As Global.System.Data.DataColumn
        
        Private columnTxPowerDBM As Global.System.Data.DataColumn
        
        Private columnRxSensitivityDBM As Global.System.Data.DataColumn
        
        Private columnModExpertQuickSet As Global.System.Data.DataColumn
        
        Private columnIsOnTime As Global.System.Data.DataColumn
        
        Private columnFirstExtraHighSearch As Global.System.Data.DataColumn
        
        Private columnPostInitSearchRestriction As Global.System.Data.DataColumn
        
        Private columnInitialExtraHighState As Global.System.Data.DataColumn
        
        Private columnDriverMode As Global.System.Data.DataColumn
        
        Private columnReaderSearchMode As Global.System.Data.DataColumn
        
        Private columnTagDensity As Global.System.Data.DataColumn
        
        Private columnSessionSetting As Global.System.Data.DataColumn
        
        Private columnTagPopulations As Global.System.Data.DataColumn
        
        Private columnInventoryModeID As Global.System.Data.DataColumn
        
        Private columnRFLinkModeID As Global.System.Data.DataColumn
        
        Private columnModExpert As Global.System.Data.DataColumn
        
        Private columnunitSystem As Global.System.Data.DataColumn
        
        Private columnEnablePowerRamping As Global.System.Data.DataColumn
        
        ' Set-up of another table of this name (antenna settings keyed by AntennaName); the dataset's
        ' AntennaConfig table (AntennaConfiguration + Reader*) is set up by InitVars/InitClass in dsGalaxyTrack.AntennaConfigDataTable.Designer.vb.
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitAntennaSettingsVars()
            Me.columnAntennaName = MyBase.Columns("AntennaName")
            Me.columnAntennaNumber = MyBase.Columns("AntennaNumber")
            Me.columnAntennaGain = MyBase.Columns("AntennaGain")
            Me.columnPhysicalPort = MyBase.Columns("PhysicalPort")
            Me.columnReaderPort = MyBase.Columns("ReaderPort")
            Me.columnCountryCode = MyBase.Columns("CountryCode")
            Me.columnEnableCarrier = MyBase.Columns("EnableCarrier")
            Me.columnEnableDuplicateFilter = MyBase.Columns("EnableDuplicateFilter")
            Me.columnTuneInventory = MyBase.Columns("TuneInventory")
            Me.columnToggleTarget = MyBase.Columns("ToggleTarget")
            Me.columnSearchMode = MyBase.Columns("SearchMode")
            Me.columnUseTagDetect = MyBase.Columns("UseTagDetect")
            Me.columnTagDetectTimeout = MyBase.Columns("TagDetectTimeout")
            Me.columnTagDetectTimeoutBehavior = MyBase.Columns("TagDetectTimeoutBehavior")
            Me.columnAntennaDwellTimeMSEC = MyBase.Columns("AntennaDwellTimeMSEC")
            Me.columnUseSingleShotADTime = MyBase.Columns("UseSingleShotADTime")
            Me.columnSingleShotADTimeMSEC = MyBase.Columns("SingleShotADTimeMSEC")
            Me.columnAlwaysSingulateInDetect = MyBase.Columns("AlwaysSingulateInDetect")
            Me.columnUseTagPopulationHint = MyBase.Columns("UseTagPopulationHint")
            Me.columnEstimatedTagPopulation = MyBase.Columns("EstimatedTagPopulation")
            Me.columnTxPowerDBM = MyBase.Columns("TxPowerDBM")
            Me.columnRxSensitivityDBM = MyBase.Columns("RxSensitivityDBM")
            Me.columnModExpertQuickSet = MyBase.Columns("ModExpertQuickSet")
            Me.columnIsOnTime = MyBase.Columns("IsOnTime")
            Me.columnFirstExtraHighSearch = MyBase.Columns("FirstExtraHighSearch")
            Me.columnPostInitSearchRestriction = MyBase.Columns("PostInitSearchRestriction")
            Me.columnInitialExtraHighState = MyBase.Columns("InitialExtraHighState")
            Me.columnDriverMode = MyBase.Columns("DriverMode")
            Me.columnReaderSearchMode = MyBase.Columns("ReaderSearchMode")
            Me.columnTagDensity = MyBase.Columns("TagDensity")
            Me.columnSessionSetting = MyBase.Columns("SessionSetting")
            Me.columnTagPopulations = MyBase.Columns("TagPopulations")
            Me.columnInventoryModeID = MyBase.Columns("InventoryModeID")
            Me.columnRFLinkModeID = MyBase.Columns("RFLinkModeID")
            Me.columnModExpert = MyBase.Columns("ModExpert")
            Me.columnunitSystem = MyBase.Columns("unitSystem")
            Me.columnEnablePowerRamping = MyBase.Columns("EnablePowerRamping")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitAntennaSettingsClass()
            Me.columnAntennaName = New Global.System.Data.DataColumn("AntennaName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAntennaName)
            Me.columnAntennaNumber = New Global.System.Data.DataColumn("AntennaNumber", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAntennaNumber)
            Me.columnAntennaGain = New Global.System.Data.DataColumn("AntennaGain", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAntennaGain)
            Me.columnPhysicalPort = New Global.System.Data.DataColumn("PhysicalPort", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalPort)
            Me.columnReaderPort = New Global.System.Data.DataColumn("ReaderPort", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReaderPort)
            Me.columnCountryCode = New Global.System.Data.DataColumn("CountryCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountryCode)
            Me.columnEnableCarrier = New Global.System.Data.DataColumn("EnableCarrier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableCarrier)
            Me.columnEnableDuplicateFilter = New Global.System.Data.DataColumn("EnableDuplicateFilter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableDuplicateFilter)
            Me.columnTuneInventory = New Global.System.Data.DataColumn("TuneInventory", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTuneInventory)
            Me.columnToggleTarget = New Global.System.Data.DataColumn("ToggleTarget", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToggleTarget)
            Me.columnSearchMode = New Global.System.Data.DataColumn("SearchMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSearchMode)
            Me.columnUseTagDetect = New Global.System.Data.DataColumn("UseTagDetect", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseTagDetect)
            Me.columnTagDetectTimeout = New Global.System.Data.DataColumn("TagDetectTimeout", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagDetectTimeout)
            Me.columnTagDetectTimeoutBehavior = New Global.System.Data.DataColumn("TagDetectTimeoutBehavior", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagDetectTimeoutBehavior)
            Me.columnAntennaDwellTimeMSEC = New Global.System.Data.DataColumn("AntennaDwellTimeMSEC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAntennaDwellTimeMSEC)
            Me.columnUseSingleShotADTime = New Global.System.Data.DataColumn("UseSingleShotADTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseSingleShotADTime)
            Me.columnSingleShotADTimeMSEC = New Global.System.Data.DataColumn("SingleShotADTimeMSEC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSingleShotADTimeMSEC)
            Me.columnAlwaysSingulateInDetect = New Global.System.Data.DataColumn("AlwaysSingulateInDetect", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlwaysSingulateInDetect)
            Me.columnUseTagPopulationHint = New Global.System.Data.DataColumn("UseTagPopulationHint", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseTagPopulationHint)
            Me.columnEstimatedTagPopulation = New Global.System.Data.DataColumn("EstimatedTagPopulation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEstimatedTagPopulation)
            Me.columnTxPowerDBM = New Global.System.Data.DataColumn("TxPowerDBM", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTxPowerDBM)
            Me.columnRxSensitivityDBM = New Global.System.Data.DataColumn("RxSensitivityDBM", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRxSensitivityDBM)
            Me.columnModExpertQuickSet = New Global.System.Data.DataColumn("ModExpertQuickSet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModExpertQuickSet)
            Me.columnIsOnTime = New Global.System.Data.DataColumn("IsOnTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsOnTime)
            Me.columnFirstExtraHighSearch = New Global.System.Data.DataColumn("FirstExtraHighSearch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstExtraHighSearch)
            Me.columnPostInitSearchRestriction = New Global.System.Data.DataColumn("PostInitSearchRestriction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostInitSearchRestriction)
            Me.columnInitialExtraHighState = New Global.System.Data.DataColumn("InitialExtraHighState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialExtraHighState)
            Me.columnDriverMode = New Global.System.Data.DataColumn("DriverMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDriverMode)
            Me.columnReaderSearchMode = New Global.System.Data.DataColumn("ReaderSearchMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReaderSearchMode)
            Me.columnTagDensity = New Global.System.Data.DataColumn("TagDensity", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagDensity)
            Me.columnSessionSetting = New Global.System.Data.DataColumn("SessionSetting", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSessionSetting)
            Me.columnTagPopulations = New Global.System.Data.DataColumn("TagPopulations", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagPopulations)
            Me.columnInventoryModeID = New Global.System.Data.DataColumn("InventoryModeID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInventoryModeID)
            Me.columnRFLinkModeID = New Global.System.Data.DataColumn("RFLinkModeID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFLinkModeID)
            Me.columnModExpert = New Global.System.Data.DataColumn("ModExpert", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModExpert)
            Me.columnunitSystem = New Global.System.Data.DataColumn("unitSystem", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnunitSystem)
            Me.columnEnablePowerRamping = New Global.System.Data.DataColumn("EnablePowerRamping", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnablePowerRamping)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAntennaName}, true))
            Me.columnAntennaName.AllowDBNull = false
            Me.columnAntennaName.Unique = true
            Me.columnAntennaName.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewAntennaConfigRow() As AntennaConfigRow
            Return CType(Me.NewRow,AntennaConfigRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AntennaConfigRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AntennaConfigRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AntennaConfigRowChanged(Me, New AntennaConfigRowChangeEvent(CType(e.Row,AntennaConfigRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AntennaConfigRowChanging(Me, New AntennaConfigRowChangeEvent(CType(e.Row,AntennaConfigRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AntennaConfigRowDeleted(Me, New AntennaConfigRowChangeEvent(CType(e.Row,AntennaConfigRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AntennaConfigRowDeleting(Me, New AntennaConfigRowChangeEvent(CType(e.Row,AntennaConfigRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveAntennaConfigRow(ByVal row As AntennaConfigRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class

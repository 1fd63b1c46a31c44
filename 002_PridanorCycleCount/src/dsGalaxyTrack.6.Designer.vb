Partial Public Class dsGalaxyTrack
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AntennaConfigDataTable
        Inherits Global.System.Data.TypedTableBase(Of AntennaConfigRow)
        
        Private ___AntennaName As Global.System.Data.DataColumn
        
        Private ___AntennaNumber As Global.System.Data.DataColumn
        
        Private ___AntennaGain As Global.System.Data.DataColumn
        
        Private ___PhysicalPort As Global.System.Data.DataColumn
        
        Private ___ReaderPort As Global.System.Data.DataColumn
        
        Private ___CountryCode As Global.System.Data.DataColumn
        
        Private ___EnableCarrier As Global.System.Data.DataColumn
        
        Private ___EnableDuplicateFilter As Global.System.Data.DataColumn
        
        Private ___TuneInventory As Global.System.Data.DataColumn
        
        Private ___ToggleTarget As Global.System.Data.DataColumn
        
        Private ___SearchMode As Global.System.Data.DataColumn
        
        Private ___UseTagDetect As Global.System.Data.DataColumn
        
        Private ___TagDetectTimeout As Global.System.Data.DataColumn
        
        Private ___TagDetectTimeoutBehavior As Global.System.Data.DataColumn
        
        Private ___AntennaDwellTimeMSEC As Global.System.Data.DataColumn
        
        Private ___UseSingleShotADTime As Global.System.Data.DataColumn
        
        Private ___SingleShotADTimeMSEC As Global.System.Data.DataColumn
        
        Private ___AlwaysSingulateInDetect As Global.System.Data.DataColumn
        
        Private ___UseTagPopulationHint As Global.System.Data.DataColumn
        
        Private ___EstimatedTagPopulation As Global.System.Data.DataColumn
        
        Private ___TxPowerDBM As Global.System.Data.DataColumn
        
        Private ___RxSensitivityDBM As Global.System.Data.DataColumn
        
        Private ___ModExpertQuickSet As Global.System.Data.DataColumn
        
        Private ___IsOnTime As Global.System.Data.DataColumn
        
        Private ___FirstExtraHighSearch As Global.System.Data.DataColumn
        
        Private ___PostInitSearchRestriction As Global.System.Data.DataColumn
        
        Private ___InitialExtraHighState As Global.System.Data.DataColumn
        
        Private ___DriverMode As Global.System.Data.DataColumn
        
        Private ___ReaderSearchMode As Global.System.Data.DataColumn
        
        Private ___TagDensity As Global.System.Data.DataColumn
        
        Private ___SessionSetting As Global.System.Data.DataColumn
        
        Private ___TagPopulations As Global.System.Data.DataColumn
        
        Private ___InventoryModeID As Global.System.Data.DataColumn
        
        Private ___RFLinkModeID As Global.System.Data.DataColumn
        
        Private ___ModExpert As Global.System.Data.DataColumn
        
        Private ___unitSystem As Global.System.Data.DataColumn
        
        Private ___EnablePowerRamping As Global.System.Data.DataColumn
        
        ' Set-up of another table of this name (antenna settings keyed by AntennaName); the dataset's
        ' AntennaConfig table (AntennaConfiguration + Reader*) is set up by InitVars/InitClass in piece 5.
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitAntennaSettingsVars()
            Me.___AntennaName = MyBase.Columns("AntennaName")
            Me.___AntennaNumber = MyBase.Columns("AntennaNumber")
            Me.___AntennaGain = MyBase.Columns("AntennaGain")
            Me.___PhysicalPort = MyBase.Columns("PhysicalPort")
            Me.___ReaderPort = MyBase.Columns("ReaderPort")
            Me.___CountryCode = MyBase.Columns("CountryCode")
            Me.___EnableCarrier = MyBase.Columns("EnableCarrier")
            Me.___EnableDuplicateFilter = MyBase.Columns("EnableDuplicateFilter")
            Me.___TuneInventory = MyBase.Columns("TuneInventory")
            Me.___ToggleTarget = MyBase.Columns("ToggleTarget")
            Me.___SearchMode = MyBase.Columns("SearchMode")
            Me.___UseTagDetect = MyBase.Columns("UseTagDetect")
            Me.___TagDetectTimeout = MyBase.Columns("TagDetectTimeout")
            Me.___TagDetectTimeoutBehavior = MyBase.Columns("TagDetectTimeoutBehavior")
            Me.___AntennaDwellTimeMSEC = MyBase.Columns("AntennaDwellTimeMSEC")
            Me.___UseSingleShotADTime = MyBase.Columns("UseSingleShotADTime")
            Me.___SingleShotADTimeMSEC = MyBase.Columns("SingleShotADTimeMSEC")
            Me.___AlwaysSingulateInDetect = MyBase.Columns("AlwaysSingulateInDetect")
            Me.___UseTagPopulationHint = MyBase.Columns("UseTagPopulationHint")
            Me.___EstimatedTagPopulation = MyBase.Columns("EstimatedTagPopulation")
            Me.___TxPowerDBM = MyBase.Columns("TxPowerDBM")
            Me.___RxSensitivityDBM = MyBase.Columns("RxSensitivityDBM")
            Me.___ModExpertQuickSet = MyBase.Columns("ModExpertQuickSet")
            Me.___IsOnTime = MyBase.Columns("IsOnTime")
            Me.___FirstExtraHighSearch = MyBase.Columns("FirstExtraHighSearch")
            Me.___PostInitSearchRestriction = MyBase.Columns("PostInitSearchRestriction")
            Me.___InitialExtraHighState = MyBase.Columns("InitialExtraHighState")
            Me.___DriverMode = MyBase.Columns("DriverMode")
            Me.___ReaderSearchMode = MyBase.Columns("ReaderSearchMode")
            Me.___TagDensity = MyBase.Columns("TagDensity")
            Me.___SessionSetting = MyBase.Columns("SessionSetting")
            Me.___TagPopulations = MyBase.Columns("TagPopulations")
            Me.___InventoryModeID = MyBase.Columns("InventoryModeID")
            Me.___RFLinkModeID = MyBase.Columns("RFLinkModeID")
            Me.___ModExpert = MyBase.Columns("ModExpert")
            Me.___unitSystem = MyBase.Columns("unitSystem")
            Me.___EnablePowerRamping = MyBase.Columns("EnablePowerRamping")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitAntennaSettingsClass()
            Me.___AntennaName = New Global.System.Data.DataColumn("AntennaName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___AntennaName)
            Me.___AntennaNumber = New Global.System.Data.DataColumn("AntennaNumber", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___AntennaNumber)
            Me.___AntennaGain = New Global.System.Data.DataColumn("AntennaGain", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___AntennaGain)
            Me.___PhysicalPort = New Global.System.Data.DataColumn("PhysicalPort", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___PhysicalPort)
            Me.___ReaderPort = New Global.System.Data.DataColumn("ReaderPort", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___ReaderPort)
            Me.___CountryCode = New Global.System.Data.DataColumn("CountryCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___CountryCode)
            Me.___EnableCarrier = New Global.System.Data.DataColumn("EnableCarrier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___EnableCarrier)
            Me.___EnableDuplicateFilter = New Global.System.Data.DataColumn("EnableDuplicateFilter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___EnableDuplicateFilter)
            Me.___TuneInventory = New Global.System.Data.DataColumn("TuneInventory", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___TuneInventory)
            Me.___ToggleTarget = New Global.System.Data.DataColumn("ToggleTarget", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___ToggleTarget)
            Me.___SearchMode = New Global.System.Data.DataColumn("SearchMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___SearchMode)
            Me.___UseTagDetect = New Global.System.Data.DataColumn("UseTagDetect", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___UseTagDetect)
            Me.___TagDetectTimeout = New Global.System.Data.DataColumn("TagDetectTimeout", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___TagDetectTimeout)
            Me.___TagDetectTimeoutBehavior = New Global.System.Data.DataColumn("TagDetectTimeoutBehavior", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___TagDetectTimeoutBehavior)
            Me.___AntennaDwellTimeMSEC = New Global.System.Data.DataColumn("AntennaDwellTimeMSEC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___AntennaDwellTimeMSEC)
            Me.___UseSingleShotADTime = New Global.System.Data.DataColumn("UseSingleShotADTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___UseSingleShotADTime)
            Me.___SingleShotADTimeMSEC = New Global.System.Data.DataColumn("SingleShotADTimeMSEC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___SingleShotADTimeMSEC)
            Me.___AlwaysSingulateInDetect = New Global.System.Data.DataColumn("AlwaysSingulateInDetect", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___AlwaysSingulateInDetect)
            Me.___UseTagPopulationHint = New Global.System.Data.DataColumn("UseTagPopulationHint", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___UseTagPopulationHint)
            Me.___EstimatedTagPopulation = New Global.System.Data.DataColumn("EstimatedTagPopulation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___EstimatedTagPopulation)
            Me.___TxPowerDBM = New Global.System.Data.DataColumn("TxPowerDBM", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___TxPowerDBM)
            Me.___RxSensitivityDBM = New Global.System.Data.DataColumn("RxSensitivityDBM", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___RxSensitivityDBM)
            Me.___ModExpertQuickSet = New Global.System.Data.DataColumn("ModExpertQuickSet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___ModExpertQuickSet)
            Me.___IsOnTime = New Global.System.Data.DataColumn("IsOnTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___IsOnTime)
            Me.___FirstExtraHighSearch = New Global.System.Data.DataColumn("FirstExtraHighSearch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___FirstExtraHighSearch)
            Me.___PostInitSearchRestriction = New Global.System.Data.DataColumn("PostInitSearchRestriction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___PostInitSearchRestriction)
            Me.___InitialExtraHighState = New Global.System.Data.DataColumn("InitialExtraHighState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___InitialExtraHighState)
            Me.___DriverMode = New Global.System.Data.DataColumn("DriverMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___DriverMode)
            Me.___ReaderSearchMode = New Global.System.Data.DataColumn("ReaderSearchMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___ReaderSearchMode)
            Me.___TagDensity = New Global.System.Data.DataColumn("TagDensity", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___TagDensity)
            Me.___SessionSetting = New Global.System.Data.DataColumn("SessionSetting", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___SessionSetting)
            Me.___TagPopulations = New Global.System.Data.DataColumn("TagPopulations", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___TagPopulations)
            Me.___InventoryModeID = New Global.System.Data.DataColumn("InventoryModeID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___InventoryModeID)
            Me.___RFLinkModeID = New Global.System.Data.DataColumn("RFLinkModeID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___RFLinkModeID)
            Me.___ModExpert = New Global.System.Data.DataColumn("ModExpert", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___ModExpert)
            Me.___unitSystem = New Global.System.Data.DataColumn("unitSystem", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___unitSystem)
            Me.___EnablePowerRamping = New Global.System.Data.DataColumn("EnablePowerRamping", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.___EnablePowerRamping)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.___AntennaName}, true))
            Me.___AntennaName.AllowDBNull = false
            Me.___AntennaName.Unique = true
            Me.___AntennaName.MaxLength = 50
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

Imports Pridanor.CycleCount

''' <summary>The typed DataSet frmMain creates: its tables, columns and relations as the pieces join them.</summary>
Public Class DataSetTests

    <Fact>
    Public Sub DataSetConstructsAndEachTableTakesAndReturnsARow()
        Dim ds As New dsGalaxyTrack()
        ' Other code reads the column by the spelling "CyclCntMstrId".
        Assert.Equal("CyclCntMstrId", ds.CycleCountDetl.CyclCntMstrIdColumn.ColumnName)

        ' The first argument, 7, is the master's key; the detail row below carries CyclCntMstrId 7
        ' and so joins to it through the relation.
        Dim mstr = ds.CycleCountMstr.AddCycleCountMstrRow(7, Date.Now, Date.Now, "Open", "Counting", 0, 0, Date.Now, "")
        Dim detl = ds.CycleCountDetl.NewCycleCountDetlRow()
        detl.RecId = 1 : detl.CyclCntMstrId = 7 : detl.HJEntryId = 0 : detl.LicensePlate = "LP0001"
        ds.CycleCountDetl.AddCycleCountDetlRow(detl)
        ' FindByLicensePlate is generated because LicensePlate is the table's primary key.
        Assert.Same(detl, ds.CycleCountDetl.FindByLicensePlate("LP0001"))
        ' The relation works both ways: parent to its single child, and child back to the same
        ' parent object.
        Assert.Same(detl, mstr.GetCycleCountDetlRows().Single())
        Assert.Same(mstr, detl.CycleCountMstrRow)

        Dim hj = ds.HighJumpData.AddHighJumpDataRow(Date.Now, "N", "", Date.Now, Date.Now, "PRI1", "HU1", "A01", "02", "03", "A010203", "A010203", "T1")
        Assert.Equal("HU1", hj.HuId)
        Assert.Equal("03", hj.Level)
        ' RecId is not passed to AddHighJumpDataRow, so the row gets its key itself, and Find by
        ' that value returns the same row.
        Assert.Same(hj, ds.HighJumpData.FindByRecId(hj.RecId))

        Dim aisle = ds.AisleAntennaConfig.AddAisleAntennaConfigRow("A01", "CFG1", Date.Now)
        Dim ant = ds.AntennaConfig.NewAntennaConfigRow()
        ant.AntennaConfiguration = "CFG1" : ant.Reader1Ant1Enabled = 1 : ant.Reader2Ant3Pwr = 30.5 : ant.Reader3Ant4Sens = -70
        ds.AntennaConfig.AddAntennaConfigRow(ant)
        ' The aisle row and the antenna row join on AntennaConfiguration "CFG1".
        Dim back = aisle.GetAntennaConfigRows().Single()
        Assert.Equal(CByte(1), back.Reader1Ant1Enabled)
        Assert.Equal(30.5, back.Reader2Ant3Pwr)
        Assert.Equal(-70, back.Reader3Ant4Sens)
        ' A column never set stays DBNull, which the generated IsXNull method reports.
        Assert.True(back.IsReader1Ant1PwrNull())
    End Sub

End Class

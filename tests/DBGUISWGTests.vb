Imports System.IO
Imports DB_GUI_SWG
Imports DB_GUI_SWG.DS_GUI_SWG

''' <summary>
''' Tests of the DataSet of DB_GUI_SWG, through DSController.DtsGUI as the program uses it. Each
''' test works on its own reader serial number, so the tests do not see each other's rows; the
''' tests that empty whole tables work on a DataSet of their own.
''' </summary>
<Collection("DtsGUI")>
Public Class DBGUISWGTests

    ''' <summary>
    ''' This is the program's shared DataSet. Tests in the DtsGUI collection do not run in parallel
    ''' with each other, so their changes to it do not overlap.
    ''' </summary>
    Private Shared ReadOnly Dts As DS_GUI_SWG = DSController.DtsGUI

    ''' <summary>Adds a reader as the discovery does (Reader.AddToTable).</summary>
    Private Shared Function AddReader(snHTR_ As Integer) As HTRRow
        ' AddInitHTR is used rather than a plain add because the later tests find the reader's
        ' sensor places, the HTR_SAW rows, after it.
        Dim row As HTRRow = Dts.HTR.NewHTRRow
        row.SNMain = snHTR_
        Dts.HTR.AddInitHTR(row)
        Return row
    End Function

    <Fact>
    Public Sub NewDataSetHoldsEveryTableRelationAndExpression()
        Dim ds As New DS_GUI_SWG()
        ' The counts of tables and relations are fixed, so adding or dropping one from the schema
        ' shows up here.
        Assert.Equal(28, ds.Tables.Count)
        Assert.Equal(38, ds.Relations.Count)
        ' The Calibrated column of the last measure is read from its parent commit row through the
        ' relation.
        Assert.Equal("Parent(PDD_COMMIT_PDD_LASTMEASURE).Calibrated", ds.PDD_LASTMEASURE.CalibratedColumn.Expression)
    End Sub

    <Fact>
    Public Sub ReferenceRowsAreThereOnceEvenWhenFilledAgain()
        ' Filling twice, first the whole set and then one table again, must not add the rows
        ' twice: HTR_TYPE keeps its 3 rows.
        Dts.AutoFill()
        Dts.HTR_TYPE.AutoFill()
        Assert.Equal(3, Dts.HTR_TYPE.Count)
        Assert.Equal(CByte(6), Dts.HTR_TYPE.FindByBoardID(&H2262).NbAnt)
        Assert.Equal("TSAEV1115", Dts.SAW_TYPE.FindByProductID(4367).ProductString)
        Assert.Equal(6, Dts.GROUPTYPE.Count)
        Assert.Equal("---", Dts.PHASES.Rows.Find(CByte(8))("PHASE_NAME"))
        Assert.Equal("UNDEFINED", Dts.SAW_DIAG_RESULT.Rows.Find(CByte(7))("ResultName"))
    End Sub

    <Fact>
    Public Sub ReaderRowShowsItsTextsAndGetsItsPlaces()
        Dim row As HTRRow = Dts.HTR.NewHTRRow
        row.SNMain = 101
        row.SNMain10Chars = "0000000101"
        row.PDDStatus = 2
        row.SNPDD10Chars = "0000000202"
        row.IPAddress = "10.0.0.2"
        row.ModbusNetworkAddress = 12
        row.SocketClientConnectState = "DISCONNECTED"
        row.HTRMode = "MEASURE"
        row.HTR_TYPERow = Dts.HTR_TYPE.FindByBoardID(&H2262)
        Dts.HTR.AddInitHTR(row)
        ' The computed texts join the main and probe serial numbers, and the IP and Modbus
        ' addresses, on two lines separated by CR LF.
        Assert.Equal("Main: 0000000101" & vbCrLf & "PDD: 0000000202", row("SNConcat"))
        Assert.Equal("IP: 10.0.0.2" & vbCrLf & "Modbus: @12", row("AddressConcat"))
        Assert.Equal("AVAILABLE", row("HTRAvailable"))
        ' IsMeasuring follows the HTRMode text set above.
        Assert.True(row.IsMeasuring)
        ' This board type gives 6 antennas. The test expects 18 sensor places and 6 groups for it,
        ' which is three places per group, as the group test below shows.
        Assert.Equal(CByte(6), row.HTR_TYPERow.NbAnt)
        Assert.Equal(18, row.AllSAWs.Length)
        Assert.Equal(6, row.AllGroups.Length)
        ' A group points to its parameter rows by ID. Its Over parameter has type 0, the type the
        ' alarm test converts as an absolute temperature.
        Assert.Equal(0, Dts.GROUP_PARAM.FindByID(row.AllGroups(0).Over).GPT_ID)
        ' The row is removed because the other tests share the DataSet.
        Dts.HTR.RemoveHTRRow(row)
    End Sub

    <Fact>
    Public Sub SAWChartShowsTheLatestMeasuresOfItsReader()
        Dim row As HTRRow = AddReader(102)
        ' Three measures, 21, 22 and 23, are added for sensor 4. SetMeasure copies each one into
        ' the reader's chart row under its MeaID.
        For i As Integer = 1 To 3
            Dim mea As SAW_MEASURESRow = Dts.SAW_MEASURES.NewSAW_MEASURESRow
            mea.SN_HTR = 102
            mea.ID_SAW = 4
            mea.ValueMeasure = 20 + i
            mea.Date_Time = Date.Now
            Dts.SAW_MEASURES.AddSAW_MEASURESRow(mea)
            Assert.True(Dts.HTR_SAW_MEASURES.SetMeasure(102, 4, mea.MeaID))
        Next
        Dim lastID As Integer = Dts.HTR_SAW_MEASURES.IDLastMeasure(102)
        ' The chart filter keeps the reader's rows up to ten IDs past the latest measure.
        Assert.Equal("SN_HTR = 102 AND MeaID <= " & (lastID + 10), row.SAWChartFilter)
        ' The latest chart row holds the last value, 23, in the column of sensor 4.
        Assert.Equal(23.0!, Dts.HTR_SAW_MEASURES.FindByMeaID(lastID)("ValueSAW04"))
        ' Here IdLastMeasure gives the sensor of the reader's latest measure, 4, not a measure ID.
        Assert.Equal(CByte(4), Dts.SAW_MEASURES.IdLastMeasure(102))
        ' Purging clears both the reader's raw measures and its chart rows, so the latest chart ID
        ' falls back to 0.
        Dts.PurgeMeasureSAW(102)
        Assert.Empty(Dts.SAW_MEASURES.Select(HTRFilter(102)))
        Assert.Equal(0, Dts.HTR_SAW_MEASURES.IDLastMeasure(102))
    End Sub

    <Fact>
    Public Sub ProbeLabelAndLastMeasureFollowTheProbe()
        Dim probe As PDD_PROBERow = Dts.PDD_PROBE.NewPDD_PROBERow
        probe.ID = 2
        probe.SN_HTR = 103
        probe.Enabled = True
        Dts.PDD_PROBE.AddPDD_PROBERow(probe)
        Dim commit As PDD_COMMITRow = Dts.PDD_COMMIT.NewPDD_COMMITRow
        commit.ID = 2
        commit.SN_HTR = 103
        commit.Base = True
        Dts.PDD_COMMIT.AddPDD_COMMITRow(commit)
        ' The label combines the probe's Enabled with the commit's Base and Ref. Ref False reads
        ' NOT CALIBRATED and Ref True reads CALIBRATED. A disabled probe reads DISABLED whatever
        ' the commit holds.
        Assert.Equal("PROBE ANTENNA 2 NOT CALIBRATED", commit("ProbeLabel"))
        commit.Ref = True
        Assert.Equal("PROBE ANTENNA 2 CALIBRATED", commit("ProbeLabel"))
        probe.Enabled = False
        Assert.Equal("PROBE ANTENNA 2 DISABLED", commit("ProbeLabel"))

        ' Autofill makes the reader's last-measure rows, which SetMeasure then updates. The select
        ' below relies on such a row existing for pair 2, channel 1.
        Dts.PDD_LASTMEASURE.Autofill(103)
        For Each rssi As Double In {1.5, 2.5}
            Dim mea As PDD_MEASURESRow = Dts.PDD_MEASURES.NewPDD_MEASURESRow
            mea.SN_HTR = 103
            mea.AntPair = 2
            mea.ChannelID = 1
            mea.RSSI = rssi
            Dts.PDD_MEASURES.AddPDD_MEASURESRow(mea)
            Dts.HTR_PDD_MEASURES.SetMeasure(103, 2, 1, mea.MeaID)
        Next
        Dim last As DataRow = Dts.PDD_LASTMEASURE.Select("SN_HTR = 103 AND AntPair = 2 AND ChannelID = 1")(0)
        ' Of the two measures, the later one, 2.5, stays. Calibrated is true because the commit of
        ' probe 2 now has Ref set.
        Assert.Equal(2.5, last("RSSI"))
        Assert.True(CBool(last("Calibrated")))
        Assert.Equal(2.5, Dts.PDD_MEASURES.LastMeasure(103).RSSI)
        ' The chart table gives each pair's RSSI a column of its own, here RSSI2MFB for pair 2.
        Assert.Equal(2.5, Dts.HTR_PDD_MEASURES.Select(HTRFilter(103), "MeaID asc")(0)("RSSI2MFB"))
    End Sub

    <Fact>
    Public Sub FilterKeepsOnlyPositiveReaderAndSensor()
        ' A zero reader is left out, so only the sensor condition remains. When both values are
        ' positive, the two conditions are joined with AND.
        Assert.Equal(" ID = 5 ", FilterOnHTRSAW(0, 5))
        Assert.Equal(" SN_HTR = 7  AND  ID = 5 ", FilterOnHTRSAW(7, 5))
    End Sub

    <Fact>
    Public Sub DiagnosticsOfOneReaderAreExportedToCsv()
        ' Two readers get a diagnostic so the export can show that it keeps only the reader asked
        ' for.
        For Each sn As Integer In {104, 105}
            Dim diag As SAW_DIAGNOSTICRow = Dts.SAW_DIAGNOSTIC.NewSAW_DIAGNOSTICRow
            diag.SN_HTR = sn
            diag.ID = 1
            diag.Result = 0
            ' Result 0 reads FOUND. The null Measure is written as an empty field, which gives the
            ' two semicolons checked below.
            diag.SetMeasureNull()
            Dts.SAW_DIAGNOSTIC.AddSAW_DIAGNOSTICRow(diag)
            Assert.Equal("FOUND", diag("ResultName"))
        Next
        Dim path As String = IO.Path.GetTempFileName()
        Assert.True(Dts.EditSAWDiags(path, 104))
        Dim lines() As String = File.ReadAllLines(path)
        File.Delete(path)
        ' The export holds a header line and one line, for reader 104 only.
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("PubID;SN_HTR;ID;Result", lines(0))
        Assert.Contains(";104;1;0;;", lines(1))
    End Sub

    <Fact>
    Public Sub SAWPlaceBelongsToItsGroupOfThree()
        AddReader(106)
        ' Places are grouped three by three: 1 to 3 go to group 1, 4 to 6 to group 2, and 16 to 18
        ' to group 6.
        Assert.Equal(CByte(1), Dts.HTR_SAW.FindBySN_HTRID(106, 3).GroupID)
        Assert.Equal(CByte(2), Dts.HTR_SAW.FindBySN_HTRID(106, 4).GroupID)
        Assert.Equal(CByte(6), Dts.HTR_SAW.FindBySN_HTRID(106, 18).GroupID)
        Assert.Equal(30018S, Dts.HTR_SAW.FindBySN_HTRID(106, 18).ModbusAddress)
        ' The default name shows the group number as a letter, so 2 gives B.
        Assert.Equal("Group B", DefaultGroupName(2))
    End Sub

    <Fact>
    Public Sub SensorTakesAPlaceOnlyWhenItsProductIsKnown()
        Dim row As HTRRow = AddReader(107)
        Dim sensor As SAW_SENSORRow = Dts.SAW_SENSOR.NewSAW_SENSORRow
        ' With ProductID 257 the sensor can take place 2. Once the ProductID is 999, SetSensor
        ' refuses place 3.
        sensor.ProductID = 257
        sensor.SerialNumber = "SN107"
        sensor.Rsn0f0 = 433920000
        Dts.SAW_SENSOR.AddSAW_SENSORRow(sensor)
        Dim place As HTR_SAWRow = Dts.HTR_SAW.FindBySN_HTRID(107, 2)
        ' The place copies the sensor's serial number and Rsn0f0 and becomes active. The sensor
        ' then no longer matches the reader's filter of free sensors.
        Assert.True(place.SetSensor(sensor))
        Assert.Equal("SN107", place.SN_SAW)
        Assert.Equal(433920000.0, place.Rsn0f0)
        Assert.Equal(1, row.ActiveSAWs.Length)
        Assert.DoesNotContain(sensor, Dts.SAW_SENSOR.Select(row.AvailableSAWFilter))
        sensor.ProductID = 999
        Assert.False(Dts.HTR_SAW.FindBySN_HTRID(107, 3).SetSensor(sensor))
    End Sub

    <Fact>
    Public Sub ConfigurationIsRestoredCommittedAndPurged()
        ' This test uses its own DataSet because PurgeAllHTRData empties whole tables that the
        ' shared set's other tests rely on.
        Dim ds As New DS_GUI_SWG()
        ds.HTR_SAW.DefaultInit(108)
        ' The commit is the point that restore returns to. The name set after it marks the
        ' configuration modified, and restoring brings back the empty name.
        ds.CommitConfigSAW()
        ds.HTR_SAW.FindBySN_HTRID(108, 1).SAWName = "S1"
        Assert.True(ds.ConfigSAWModified)
        ds.RestoreConfigSAW()
        Assert.False(ds.ConfigSAWModified)
        Assert.Equal(String.Empty, ds.HTR_SAW.FindBySN_HTRID(108, 1).SAWName)

        Dim probe As PDD_PROBERow = ds.PDD_PROBE.NewPDD_PROBERow
        probe.ID = 1
        probe.SN_HTR = 108
        ' Two parameter rows are added so the purge below also has rows to remove from
        ' GROUP_PARAM.
        For Each param As GROUP_PARAMRow In {ds.GROUP_PARAM.NewGROUP_PARAMRow, ds.GROUP_PARAM.NewGROUP_PARAMRow}
            ds.GROUP_PARAM.AddGROUP_PARAMRow(param)
        Next
        probe.AlarmRatio = -1
        probe.AlarmEPPC = -2
        ds.PDD_PROBE.AddPDD_PROBERow(probe)
        ' The newly added probe counts as a change until CommitConfigPDD.
        Assert.True(ds.ConfigPDDModified())
        ds.CommitConfigPDD()
        Assert.False(ds.ConfigPDDModified())
        ds.PurgeAllHTRData()
        ' After the purge, the probes, group parameters and sensor places are all gone.
        Assert.Equal(0, ds.PDD_PROBE.Count + ds.GROUP_PARAM.Count + ds.HTR_SAW.Count)
    End Sub

    <Fact>
    Public Sub AlarmThresholdsFollowTheTemperatureUnit()
        Dim over As GROUP_PARAMRow = Dts.GROUP_PARAM.NewGROUP_PARAMRow
        over.GPT_ID = 0
        ' The rows are made with NewRow and never added to the table, so the conversion works on
        ' detached rows.
        over.Alert = 100
        Dim dev As GROUP_PARAMRow = Dts.GROUP_PARAM.NewGROUP_PARAMRow
        dev.GPT_ID = 1
        dev.Alert = 10
        over.UpdateTempUnit(Core.TemperatureUnitManager.TypeTempUnit.Celsius, Core.TemperatureUnitManager.TypeTempUnit.Fahrenheit)
        dev.UpdateTempUnit(Core.TemperatureUnitManager.TypeTempUnit.Celsius, Core.TemperatureUnitManager.TypeTempUnit.Fahrenheit)
        ' Type 0 converts as a temperature: 100 × 9/5 + 32 = 212. Type 1 converts as a difference
        ' and is only scaled: 10 × 9/5 = 18.
        Assert.Equal(212.0, over.Alert, 6)
        Assert.Equal(18.0, dev.Alert, 6)
    End Sub

    <Fact>
    Public Sub PhasePointsKeepTheirFullMagnitude()
        Dim row As SAW_PHASESRow = Dts.SAW_PHASES.NewSAW_PHASESRow
        ' UShort.MaxValue, 65535, is stored and read back whole at the same indexes, so the point
        ' is not cut to a signed 16-bit range.
        row.Ordo(1, 7) = UShort.MaxValue
        row.Freq(1, 7) = 434.5!
        Assert.Equal(UShort.MaxValue, row.Ordo(1, 7))
        Assert.Equal(434.5!, row.Freq(1, 7))
    End Sub

End Class

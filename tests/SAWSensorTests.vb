Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Web.Script.Serialization
Imports DB_GUI_SWG
Imports SAWSensor

''' <summary>
''' Tests of the SAW sensor model of SAWSensor, on DSController.DtsGUI as the reader fills it.
''' Each test works on its own reader serial number. The class shares the collection "DtsGUI"
''' with the other classes that change that DataSet, so that they don't run at the same time.
''' </summary>
<Collection("DtsGUI")>
Public Class SAWSensorTests

    ''' <summary>The reader as a SAW group sees it.</summary>
    Private Class ReaderOf
        Implements SAWSensorBase.ITransceiver
        ''' <summary>
        ''' Only SNMain is needed for a SAWSensorsGroup to find its reader's rows.
        ''' </summary>
        Public Property SNMain As Integer Implements SAWSensorBase.ITransceiver.SNMain
    End Class

    ''' <summary>
    ''' One serializer shared by every test, used to build objects from the reader's JSON.
    ''' </summary>
    Private Shared ReadOnly Json As New JavaScriptSerializer

    ''' <summary>
    ''' DefaultInit creates the SAW rows for serial number sn before the lookup; each test passes
    ''' its own serial from 910001 upward, so rows from different tests never mix.
    ''' </summary>
    Private Shared Function SAWRow(sn As Integer, id As Byte) As DS_GUI_SWG.HTR_SAWRow
        DSController.DtsGUI.HTR_SAW.DefaultInit(sn)
        Return DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(sn, id)
    End Function

    <Fact>
    Public Sub SensorReadFromTheReaderDerivesItsProductAndCoefficients()
        Dim row = SAWRow(910001, 3)
        ' Name carries spaces, and the resonator values are strings, as the reader sends them.
        Dim setSaw = Json.Deserialize(Of SetSAW)("{""ID"":3,""Configured"":true,""Name"":"" Oven "",""SN"":""A1"",""ProductID"":257,""AntPair"":1," &
                                                 """Resonator"":[{""f0"":""433920000"",""CTF1"":""-3.5E-05"",""CTF2"":""1E-08""},{""f0"":""434500000"",""CTF1"":""-2E-05"",""CTF2"":""2E-08""}]}")
        setSaw.FillDataRow(row)

        Dim saw As New SAWSensor.SAWSensor(row)
        ' Product ID 257 is expected to map to TSAEV0101, a temperature sensor with two
        ' resonators.
        Assert.Equal(SAWTools.SAWSensorProduct.TSAEV0101, saw.Product)
        Assert.Equal("TSAEV0101", saw.ProductString)
        Assert.Equal(CByte(2), saw.ResCount)
        Assert.Equal(SAWTools.SupportedPhysicalMeasurement.TEMPERATURE, saw.PhysicalMeasurement)
        ' The name is trimmed, and antenna pair 1 reads as "1A & 1B".
        Assert.Equal("Oven", saw.Name)
        Assert.Equal("1A & 1B", saw.RFAntennaPairFullName)
        Assert.Equal(-0.000035, saw.CalibrationCoefficients.Rsn0CTF1)
        ' The string "434500000" of the second resonator is stored in the row as the number
        ' 434500000.
        Assert.Equal(434500000.0, row.Rsn1f0)
        Assert.Equal(CByte(3), saw.IDByte)

        ' What goes back to the reader
        Dim sent = New SetSAW(row)
        ' Built from the row, SetSAW turns the number back into the same string.
        Assert.Equal("434500000", sent.Resonator(1).f0)
        Assert.Equal(CUShort(257), sent.ProductID)

        ' A phase code of 9 is expected to read back as 8.
        saw.PhaseCode = 9
        Assert.Equal(CByte(8), saw.PhaseCode)
        ' Disabling clears Configured and sets the first resonator's frequency to 0.
        saw.Disable()
        Assert.False(row.Configured)
        Assert.Equal(0.0, row.Rsn0f0)
    End Sub

    <Fact>
    Public Sub UnknownProductKeepsNoSpanAndNoType()
        Dim saw As New SAWSensor.SAWSensor(SAWRow(910002, 1)) With {.ProductID = 999}
        ' With an unknown product ID 999 there is no product string, a span ending at 0 and no
        ' image.
        Assert.Equal(String.Empty, saw.ProductString)
        Assert.Equal(0.0, saw.MeasurementFrequencySpan.Stop)
        Assert.Null(saw.StaticImage)
        ' Changing ProductID to a known value updates the spans and the image on the same object.
        saw.ProductID = 4367
        Assert.Equal(434790000.0, saw.CalibrationFrequencySpan.Stop)
        Assert.NotNull(saw.StaticImage)
    End Sub

    <Fact>
    Public Sub GroupDisablesAlarmsWithoutDurationAndTakesTheReadersValues()
        Const SN As Integer = 910003
        DSController.DtsGUI.GROUP.DefaultInit(SN)
        Dim row = DSController.DtsGUI.GROUP.FindByIDSN_HTR(1, SN)
        ' A negative duration is written straight into the GROUP_PARAM row, as if it had been
        ' stored that way.
        DSController.DtsGUI.GROUP_PARAM.FindByID(row.Dev).Dur = -3
        DSController.DtsGUI.GROUP_PARAM.FindByID(row.Dev).Enabled = True

        ' Building the group is expected to disable the alarm with the duration below 1 and set
        ' that duration to 0.
        Dim group As New SAWSensorsGroup(row, New ReaderOf With {.SNMain = SN})
        Assert.False(group.Dev.Enabled)
        Assert.Equal(0, DSController.DtsGUI.GROUP_PARAM.FindByID(row.Dev).Dur)

        ' The reader's JSON carries antenna pair 7 and a padded name.
        Dim fromReader = Json.Deserialize(Of SAWSensorsGroup)("{""ID"":1,""Configured"":true,""Type"":""MAIN_BUS"",""AntPair"":7,""Name"":"" Bay "",""Over"":{""Warn"":80,""Alert"":90,""Dur"":5,""Enabled"":true}," &
                                                              """Dev"":{""Warn"":10,""Alert"":20,""Dur"":2,""Enabled"":true}}")
        ' Clone copies the reader's values into the rows: the name is trimmed, the antenna pair is
        ' expected to end up as 0 despite the 7, and the Over alert of 90 reaches GROUP_PARAM.
        Assert.True(group.Clone(fromReader))
        Assert.Equal("Bay", row.Name)
        Assert.Equal(CByte(0), row.AntPair)
        Assert.Equal(CByte(SAWSensorsGroup.SAWSensorsGroupType.MAIN_BUS), row.GroupType)
        Assert.Equal(90.0, DSController.DtsGUI.GROUP_PARAM.FindByID(row.Over).Alert)
        Assert.Equal(CByte(0), group.Over.TypeID)
        Assert.True(group.Dev.Enabled)
    End Sub

    <Fact>
    Public Sub DiagnosticFillsOneRowWhoseLastResonatorTakesRsn1()
        ' Three resonators, although a diagnostic row has columns only for Rsn0 and Rsn1.
        Dim diag = Json.Deserialize(Of SAWDiagnosticValues)("{""ID"":3,""Result"":""FOUND"",""Measure"":27.5,""Resonator"":[" &
            "{""PhaseSelected"":90,""NbPhasesDetected"":8,""FrequencyStDev"":1200.5,""MMFRMean"":0.82,""PowerTx"":-11,""F0"":433920000}," &
            "{""PhaseSelected"":135,""NbPhasesDetected"":7,""FrequencyStDev"":980.1,""MMFRMean"":0.79,""PowerTx"":-11,""F0"":434500000}," &
            "{""PhaseSelected"":180,""NbPhasesDetected"":6,""FrequencyStDev"":1.5,""MMFRMean"":0.5,""PowerTx"":-12,""F0"":434600000}]}")
        ' Complete holds because every resonator carries all its values; SelectedPhase is expected
        ' to be 2.
        Assert.True(diag.Complete)
        Assert.Equal(CByte(2), diag.SelectedPhase)

        ' The first resonator fills the Rsn0 columns and the last one, PhaseSelected 180 and F0
        ' 434600000, fills Rsn1, so the middle one is left out; the local temperature is passed
        ' in.
        diag.FillSAWDiagsOnDts(910004, Nothing, 21.5F)
        Dim row = DSController.DtsGUI.SAW_DIAGNOSTIC.FindByPubID(diag.PubID)
        Assert.Equal(SAWDiagnosticValues.SAWDiagnosticResult.FOUND, CType(row.Result, SAWDiagnosticValues.SAWDiagnosticResult))
        Assert.Equal(CShort(90), row.Rsn0PhaseSelected)
        Assert.Equal(CShort(180), row.Rsn1PhaseSelected)
        Assert.Equal(434600000.0, row.Rsn1f0)
        Assert.Equal(21.5F, row.LocalTemp)
        ' Each resonator is also expected to carry the ID of its sensor, 3.
        Assert.Equal(CByte(3), diag.Resonator(2).SAWSensorID)
    End Sub

    <Fact>
    Public Sub SixteenDebugPubsGiveThePhaseSpectraOfTheDiagnostic()
        ' Sixteen publications, two resonators times eight phases, are stored one by one;
        ' PhasesCompleted must stay False until the last one.
        Dim phases As New SAWPhases
        For r As Integer = 0 To 1
            For p As Integer = 0 To 7
                ' Phase 0 has 20 points and the others 10, so the row count must follow the
                ' longest spectrum.
                Dim n As Integer = If(p = 0, 20, 10)
                Assert.False(phases.PhasesCompleted)
                phases.StorePubDebug(Json.Deserialize(Of PubAlgoDebug)(String.Format(CultureInfo.InvariantCulture,
                    "{{""ResIdx"":{0},""PhIdx"":{1},""NbPts"":{2},""Result"":""FOUND"",""FreqStart"":{3},""FreqStop"":{4},""FreqStep"":0.5,""SpectrumMag"":[{5}],""Temp"":{6}}}",
                    r, p, n, 433 + r + p, 433 + r + p + (n - 1) * 0.5, String.Join(",", Enumerable.Range(1, n)), 20 + p)))
            Next
        Next
        Assert.True(phases.PhasesCompleted)
        ' FreqStart is 433 + r + p and FreqStop is FreqStart + (n − 1) × 0.5, so the minimum is
        ' 433 (r 0, p 0), and resonator 1's maximum is 441 + 4.5 = 445.5 at p 7, above 434 + 9.5 =
        ' 443.5 at p 0.
        Assert.Equal(433.0F, phases.MinFreq)
        Assert.Equal(445.5F, phases.MaxFreqPerRsn(1))
        Assert.Equal(20, phases.MaxNbPoints)

        Dim diag = Json.Deserialize(Of SAWDiagnosticValues)("{""ID"":5,""Result"":""FOUND"",""Measure"":30}")
        ' Passing the phases writes one SAW_PHASES row per point index, up to MaxNbPoints.
        diag.FillSAWDiagsOnDts(910005, phases, 20.0F)
        Dim rows = DSController.DtsGUI.SAW_PHASES.Where(Function(x) x.PubID = diag.PubID).OrderBy(Function(x) x.ValueIndex).ToList()
        Assert.Equal(20, rows.Count)
        ' Row 3 of resonator 1, phase 0: 434 + 3 × 0.5 = 435.5.
        Assert.Equal(435.5F, rows(3).Freq(1, 0))
        ' Index 19 of the spectrum 1..20 is 20; phase 1 has only 10 points, so its cell at index
        ' 19 is filled with UShort.MaxValue.
        Assert.Equal(CUShort(20), rows(19).Ordo(0, 0))
        Assert.Equal(UShort.MaxValue, rows(19).Ordo(0, 1))
        ' One phase-diagnostic row per publication, 16 in all.
        Assert.Equal(16, DSController.DtsGUI.SAW_PHASES_DIAGS.Count(Function(x) x.PubID = diag.PubID))
        ' Temp is 20 + p, so "TempPh8", the eighth phase with p 7, holds 27.
        Assert.Equal(27.0, DSController.DtsGUI.SAW_DIAGNOSTIC.FindByPubID(diag.PubID)("TempPh8"))
        Assert.Equal(433.0F, DSController.DtsGUI.SAW_DIAGNOSTIC.FindByPubID(diag.PubID).Rsn0MinFreq)
    End Sub

    <Fact>
    Public Sub ResonatorValuesTravelWithADotInAnyCulture()
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            ' In fr-FR the decimal separator is a comma, yet CTF1 keeps its dot both as a string
            ' and when read as a Double.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
            Dim rsn As New Resonator With {.CTF1 = "-3.5E-05", .f0 = "433920000"}
            Assert.Equal(-0.000035, rsn.DblCTF1)
            Assert.Equal("-3.5E-05", rsn.CTF1)
            ' A text that is not a number reads as 0.
            rsn.CTF2 = "none"
            Assert.Equal(0.0, rsn.DblCTF2)
            ' Where the dot groups thousands, a sensor file's "433.92" is still 433.92.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
            rsn.f0 = "433.92"
            Assert.Equal(433.92, rsn.DblF0)
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try

        ' With PowerTx still unset the diagnostic is incomplete; once it is set, PhaseSelected 170
        ' is expected to give phase 3.
        Dim diag As New ResonatorDiagnostic With {.PhaseSelected = 170, .NbPhasesDetected = 8, .FrequencyStDev = 1, .MMFRMean = 1}
        Assert.False(diag.Complete)
        diag.PowerTx = -11
        Assert.True(diag.Complete)
        Assert.Equal(CByte(3), diag.NumPhase)
    End Sub

    <Fact>
    Public Sub SensorFilesOfAFolderAreLoadedOrRefusedOneByOne()
        ' A new folder under the temp path per run, so the XMLFilePath filter below finds only
        ' this run's sensors.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "sawfiles" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Try
            Dim results As New Dictionary(Of String, FunctionStatusOfDeclaringNewSAWSensor)
            Dim callback As SAWTools.DeclaringNewSAWSensorCallback = Sub(f, r) results(Path.GetFileName(f)) = r
            ' An empty folder gives NO_SAWSENSOR_IN_DIRECTORY before any file is written.
            Assert.Equal(ResultLoadGridSAW.NO_SAWSENSOR_IN_DIRECTORY, SAWTools.LoadSawSensorsFromDirectory(dir, callback))

            ' Two resonators at 433.92 MHz and 434.42 MHz; far.xml moves the second one to 915
            ' MHz.
            Const RSN As String = "<Resonator ID=""0"" f0=""433920000"" CTF1=""-2.5E-05"" CTF2=""-3E-08""/><Resonator ID=""1"" f0=""434420000"" CTF1=""-1.5E-05"" CTF2=""-3E-08""/>"
            File.WriteAllText(Path.Combine(dir, "good.xml"), "<SAWSensor><ProductID>258</ProductID><SN>S-42</SN>" & RSN & "</SAWSensor>")
            File.WriteAllText(Path.Combine(dir, "nosn.xml"), "<SAWSensor><ProductID>258</ProductID><SN> </SN>" & RSN & "</SAWSensor>")
            File.WriteAllText(Path.Combine(dir, "far.xml"), "<SAWSensor><ProductID>258</ProductID><SN>S-43</SN>" & RSN.Replace("434420000", "915000000") & "</SAWSensor>")
            File.WriteAllText(Path.Combine(dir, "good.txt"), "<SAWSensor/>")

            ' Only the three .xml files reach the callback, each with its own status: a blank
            ' serial number and a far resonator are refused, good.txt is not read.
            Assert.Equal(ResultLoadGridSAW.SUCCESSFUL, SAWTools.LoadSawSensorsFromDirectory(dir, callback))
            Assert.Equal(3, results.Count)
            Assert.Equal(FunctionStatusOfDeclaringNewSAWSensor.SUCCEED, results("good.xml"))
            Assert.Equal(FunctionStatusOfDeclaringNewSAWSensor.SAW_SERIAL_ID_INVALID, results("nosn.xml"))
            Assert.Equal(FunctionStatusOfDeclaringNewSAWSensor.SAW_FREQUENCY_ERROR, results("far.xml"))

            ' Loading again without a callback, then filtering out deleted rows, must leave only
            ' the good sensor in SAW_SENSOR, with its second resonator's CTF1 of -1.5E-05.
            SAWTools.LoadSawSensorsFromDirectory(dir, Nothing)
            Dim loaded = DSController.DtsGUI.SAW_SENSOR.Where(Function(x) x.RowState <> DataRowState.Deleted AndAlso x("XMLFilePath").ToString().StartsWith(dir)).ToList()
            Assert.Equal(1, loaded.Count)
            Assert.Equal("S-42", loaded(0).SerialNumber)
            Assert.Equal(-0.000015, loaded(0).Rsn1CTF1)
            ' A folder that does not exist gives its own result.
            Assert.Equal(ResultLoadGridSAW.ERROR_DIRECTORY_NOT_EXIST, SAWTools.LoadSawSensorsFromDirectory(Path.Combine(dir, "none"), callback))
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub

End Class

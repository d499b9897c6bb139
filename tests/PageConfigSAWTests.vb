Imports System.IO
Imports System.Reflection
Imports Core
Imports DB_GUI_SWG
Imports GUIComponents
Imports GUIController
Imports Reader
Imports SAWSensor

''' <summary>
''' Tests of the SAW configuration page (READER › CONFIGURATION › SAW: PageConfigSAW, SensorGroups,
''' SensorGroup), one per job, on the main window's page holder against the reader stand-in on
''' loopback. Message boxes are answered as a user answers them. The file dialog and the mouse
''' drag are not driven: the import goes on below the dialog, and a drop is raised on a group's
''' grid with the drag data the available list gives.
''' </summary>
<Collection("DtsGUI")>
Public Class PageConfigSAWTests
    Implements IClassFixture(Of StandIn14)

    ''' <summary>The stand-in of these tests, on 127.0.9.14 (groups 1-2 and SAWs 1-6 configured).</summary>
    Public Class StandIn14
        Inherits StandInProcess

        Public Shadows Const ADDRESS As String = "127.0.9.14"
        Public Shadows Const SERIAL As String = "1000001414"
        Public Shadows Const NAME As String = "SAW fourteen"

        Public Sub New()
            MyBase.New(ADDRESS, SERIAL, NAME)
        End Sub
    End Class

    Private ReadOnly StandIn As StandIn14

    Public Sub New(standIn_ As StandIn14)
        StandIn = standIn_
    End Sub

    ''' <summary>
    ''' The page holder of the main window on a form, the stand-in picked in its reader list and
    ''' opened on the SAW configuration page; sensor files written for the test are removed with it.
    ''' </summary>
    Private NotInheritable Class OpenedPage
        Implements IDisposable

        Public ReadOnly Form As New Form With {.Size = New Size(1300, 760)}
        Public ReadOnly Main As New MainContent With {.Dock = DockStyle.Fill}
        Public ReadOnly Htr As HTR02
        Public ReadOnly Status As New List(Of String)
        Private ReadOnly syncBefore As Object()
        Private Shared ReadOnly Files As New List(Of String)

        Public Sub New(standIn_ As StandInProcess)
            syncBefore = SyncManager.lstSync.ToArray()
            DSController.DtsGUI.PurgeAllHTRData()
            Htr = New HTR02 With {.SNMain10Chars = standIn_.Serial, .SNMain = CInt(standIn_.Serial.Substring(4)),
                                  .IPAddress = standIn_.Address, .SocketClientConnectState = "DISCONNECTED"}
            Htr.AddToTable()
            Form.Controls.Add(Main)
            Form.Show()
            AddHandler Main.EvtStatusChange, Sub(s, e) Status.Add(e.Text)
            Dim dgv As DataGridView = Main.UscHtrDiscover.DgvTransceivers
            dgv.CurrentCell = dgv.Rows(0).Cells(1)
            Assert.True(Main.ShowPage(MainContent.HTRPageIndex.CONFIG_SAW))
            Assert.True(StandInProcess.Until(Function() Page.Activated AndAlso Page.UscSAWGroups.Enabled), "SAW page not loaded")
        End Sub

        Public ReadOnly Property Page As PageConfigSAW
            Get
                Return Main.UscConfigSAW
            End Get
        End Property

        Public Function Group(id_ As Integer) As SensorGroup
            Return CType(Page.UscSAWGroups.Controls(SensorGroups.SAW_GROUP_PREFIX & id_), SensorGroup)
        End Function

        ''' <summary>Serial numbers of the available sensors, as the list shows them.</summary>
        Public Function Available() As String()
            Return Page.DgvAvailableSAW.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(Page.ColSN.Index).Value)).ToArray()
        End Function

        Public Sub SelectAvailable(sn_ As String)
            Dim dgv As DataGridView = Page.DgvAvailableSAW
            dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(Page.ColSN.Index).Value) = sn_).Cells(Page.ColSN.Index)
        End Sub

        ''' <summary>
        ''' The end of a drag from the available list onto a group's grid: on a row, or on the
        ''' header (no row) for -1. The drag data is built as DgvAvailableSAW_MouseDown builds it.
        ''' </summary>
        Public Sub Drop(sn_ As String, group_ As SensorGroup, rowIndex_ As Integer)
            SelectAvailable(sn_)
            Dim drag As New DragSAW With {.SAWSensorRow = CType(CType(Page.DgvAvailableSAW.CurrentRow.DataBoundItem, DataRowView).Row, DS_GUI_SWG.SAW_SENSORRow),
                                          .CallbackDrag = CType([Delegate].CreateDelegate(GetType(EventHandler), Page, "CallbackDragSAW"), EventHandler)}
            Dim dgv As DataGridView = group_.DgvSAW
            Dim y As Integer = If(rowIndex_ < 0, dgv.ColumnHeadersHeight \ 2, dgv.GetRowDisplayRectangle(rowIndex_, True).Top + dgv.RowTemplate.Height \ 2)
            Dim pt As Point = dgv.PointToScreen(New Point(40, y))
            Raise(dgv, "OnDragDrop", New DragEventArgs(New DataObject(drag), 0, pt.X, pt.Y, DragDropEffects.All, DragDropEffects.All))
        End Sub

        ''' <summary>Writes a sensor file (product, serial number, two resonators in the 434 MHz band).</summary>
        Public Shared Function SensorFile(folder_ As String, name_ As String, productID_ As Integer, sn_ As String) As String
            Dim file_ As String = Path.Combine(folder_, name_ & ".xml")
            File.WriteAllText(file_, String.Format("<SAWSensor><ProductID>{0}</ProductID><SN>{1}</SN>" &
                                                   "<Resonator ID=""0"" f0=""433920000"" CTF1=""-2.5E-05"" CTF2=""-3E-08""/>" &
                                                   "<Resonator ID=""1"" f0=""434420000"" CTF1=""-1.5E-05"" CTF2=""-3E-08""/></SAWSensor>", productID_, sn_))
            Files.Add(file_)
            Return file_
        End Function

        ''' <summary>Sensor files in the program's sensor folder, loaded as the program's start loads them.</summary>
        Public Shared Sub Imported(ParamArray sensors_ As String())
            For Each sn As String In sensors_
                SensorFile(DataSaveInFile.SAW_SENSOR_DATA_DIRECTORY, sn, 257, sn)
            Next
            MiscellaneousFunctions.InitDataSet()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Main.ShowPage(MainContent.HTRPageIndex.HOME)
            Form.Dispose()
            SyncManager.lstSync.RemoveAll(Function(s) Not syncBefore.Contains(s))
            For Each file_ As String In Files
                File.Delete(file_)
            Next
            Files.Clear()
            For Each row As DS_GUI_SWG.SAW_SENSORRow In DSController.DtsGUI.SAW_SENSOR.ToList()
                row.Delete()
            Next
            DSController.DtsGUI.SAW_SENSOR.AcceptChanges()
        End Sub
    End Class

    ''' <summary>Calls a protected On... method of a control, as the control does for user input.</summary>
    Private Shared Sub Raise(ctl_ As Control, method_ As String, e_ As EventArgs)
        ctl_.GetType().GetMethod(method_, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e_.GetType()}, Nothing).Invoke(ctl_, {e_})
    End Sub

    Private Shared Sub PressDelete(ctl_ As Control)
        Raise(ctl_, "OnKeyDown", New KeyEventArgs(Keys.Delete))
    End Sub

    ''' <summary>Runs action_, answering each message box it shows with answer_; gives how many there were.</summary>
    Private Shared Function Answering(answer_ As DialogResult, action_ As Action) As Integer
        Dim boxes As New HashSet(Of Form)
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                         If boxes.Add(box) Then box.DialogResult = answer_
                                     Next
                                 End Sub
            tmr.Start()
            action_()
        End Using
        Return boxes.Count
    End Function

    ''' <summary>Types in a text box that has the focus (the focus leaves it with the next Focus call).</summary>
    Private Shared Sub TypeInBox(box_ As TextBox, text_ As String)
        Assert.True(box_.Focus())
        box_.Text = text_
    End Sub

    ''' <summary>Edits a cell of a grid as a user types in it.</summary>
    Private Shared Sub TypeInCell(dgv_ As DataGridView, row_ As Integer, col_ As Integer, text_ As String)
        dgv_.CurrentCell = dgv_.Rows(row_).Cells(col_)
        Assert.True(dgv_.BeginEdit(True))
        dgv_.EditingControl.Text = text_
        dgv_.EndEdit()
    End Sub

    Private Shared Function SAWRow(htr_ As HTR02, id_ As Integer) As DS_GUI_SWG.HTR_SAWRow
        Return DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(htr_.SNMain, CByte(id_))
    End Function

    Private Shared Function GroupRow(htr_ As HTR02, id_ As Integer) As DS_GUI_SWG.GROUPRow
        Return DSController.DtsGUI.GROUP.FindByIDSN_HTR(CByte(id_), htr_.SNMain)
    End Function

    ''' <summary>
    ''' The reader's groups fill the six panels (name, antenna pair, alarms, three places each);
    ''' the available list leaves out the sensors the reader already holds.
    ''' </summary>
    <Fact>
    Public Sub ShowsTheGroupsAndSensorsLoadedFromTheReader()
        OpenedPage.Imported("S00141401", "T1414S")
        Using op As New OpenedPage(StandIn)
            Dim g1 As SensorGroup = op.Group(1), g3 As SensorGroup = op.Group(3)
            Assert.Equal("Group 1", g1.TxtGroupName.Text)
            Assert.True(g1.ChkGroupPanel.Checked)
            Assert.Equal("Antenna pair 1A && 1B", g1.LblAntPair.Text)
            Assert.Equal({"SAW 1", "SAW 2", "SAW 3"}, g1.DgvSAW.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(g1.ColSAWName.Index).Value)))
            Assert.Equal({90.0, 10.0}, g1.DgvParams.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDbl(r.Cells(g1.ColParamWarningValue.Index).Value)))
            Assert.Equal(String.Empty, g3.TxtGroupName.Text)
            Assert.False(g3.ChkGroupPanel.Checked)
            Assert.Equal(3, g3.DgvSAW.RowCount)
            Assert.Equal("Antenna pair 3A && 3B", op.Group(6).LblAntPair.Text)
            Assert.Equal({"T1414S"}, op.Available())
            Assert.Contains(Texts.CNT_MISC_FORMAT_MSG_SAW_LOADED, op.Status)
        End Using
    End Sub

    ''' <summary>
    ''' Files put in the sensor folder and the folder loaded, as the import does after its
    ''' dialog: a sensor file is listed; a file that is no sensor definition, or has no serial number,
    ''' is refused with a message.
    ''' </summary>
    <Fact>
    Public Sub ImportedSensorFilesAreListedAndBadOnesRefused()
        Using op As New OpenedPage(StandIn)
            Dim folder As String = DataSaveInFile.SAW_SENSOR_DATA_DIRECTORY
            OpenedPage.SensorFile(folder, "T1414N", 4353, "T1414N")
            OpenedPage.SensorFile(folder, "NoSerial", 257, "")
            Dim other As String = OpenedPage.SensorFile(folder, "Other", 257, "x")
            File.WriteAllText(other, "<Invoice><Total>12</Total></Invoice>")
            Dim results As New Dictionary(Of String, FunctionStatusOfDeclaringNewSAWSensor)
            Dim show As SAWTools.DeclaringNewSAWSensorCallback = CType([Delegate].CreateDelegate(GetType(SAWTools.DeclaringNewSAWSensorCallback), op.Page, "ShowNewSawResult"), SAWTools.DeclaringNewSAWSensorCallback)
            Dim status As ResultLoadGridSAW
            Assert.Equal(2, Answering(DialogResult.OK, Sub() status = SAWTools.LoadSawSensorsFromDirectory(folder, Sub(f, r)
                                                                                                                      results(Path.GetFileNameWithoutExtension(f)) = r
                                                                                                                      show(f, r)
                                                                                                                  End Sub)))
            Assert.Equal(ResultLoadGridSAW.SUCCESSFUL, status)
            Assert.Equal(FunctionStatusOfDeclaringNewSAWSensor.SAW_SERIAL_ID_INVALID, results("NoSerial"))
            Assert.Equal(FunctionStatusOfDeclaringNewSAWSensor.SAW_PRODUCT_ID_INVALID, results("Other"))
            Assert.Equal({"T1414N"}, op.Available())
        End Using
    End Sub

    ''' <summary>
    ''' The Delete key or the DELETE SENSOR link asks first; No keeps the sensor, Yes deletes
    ''' its file and its row for good.
    ''' </summary>
    <Fact>
    Public Sub DeletingAnAvailableSensorAsksThenDeletesItsFile()
        OpenedPage.Imported("T1414D", "T1414K")
        Dim file_ As String = Path.Combine(DataSaveInFile.SAW_SENSOR_DATA_DIRECTORY, "T1414D.xml")
        Using op As New OpenedPage(StandIn)
            op.SelectAvailable("T1414D")
            Assert.True(op.Page.LklDeleteSensor.Enabled)
            Assert.Equal(1, Answering(DialogResult.No, Sub() PressDelete(op.Page.DgvAvailableSAW)))
            Assert.True(File.Exists(file_))
            Assert.Equal({"T1414D", "T1414K"}, op.Available())

            Assert.Equal(1, Answering(DialogResult.Yes, Sub() Raise(op.Page.LklDeleteSensor, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(op.Page.LklDeleteSensor.Links(0)))))
            Assert.False(File.Exists(file_))
            DSController.DtsGUI.SAW_SENSOR.RejectChanges()
            Assert.Equal({"T1414K"}, op.Available())
        End Using
    End Sub

    ''' <summary>
    ''' A sensor dropped on a group takes the place under the pointer, or the first free place;
    ''' the group becomes configured and the sensor leaves the available list. A full group takes no
    ''' more sensors.
    ''' </summary>
    <Fact>
    Public Sub ADroppedSensorTakesAPlaceInTheGroup()
        OpenedPage.Imported("T1414A", "T1414B", "T1414C")
        Using op As New OpenedPage(StandIn)
            op.Drop("T1414A", op.Group(3), 1)
            op.Drop("T1414B", op.Group(3), -1)
            Assert.True(GroupRow(op.Htr, 3).Configured)
            Assert.Equal({"T1414B", "T1414A"}, {SAWRow(op.Htr, 7).SN_SAW, SAWRow(op.Htr, 8).SN_SAW})
            Assert.True(SAWRow(op.Htr, 8).Configured)
            Assert.Equal({"T1414C"}, op.Available())

            op.Drop("T1414C", op.Group(1), -1)
            Assert.Equal({"S00141401", "S00141402", "S00141403"}, {1, 2, 3}.Select(Function(id) SAWRow(op.Htr, id).SN_SAW))
            Assert.Equal({"T1414C"}, op.Available())
        End Using
    End Sub

    ''' <summary>
    ''' The Delete key on a group's sensor frees its place (the place stays) and the sensor
    ''' is available again.
    ''' </summary>
    <Fact>
    Public Sub TheDeleteKeyTakesASensorOutOfItsGroup()
        OpenedPage.Imported("S00141402")
        Using op As New OpenedPage(StandIn)
            Assert.Empty(op.Available())
            Dim g1 As SensorGroup = op.Group(1)
            g1.DgvSAW.CurrentCell = g1.DgvSAW.Rows(1).Cells(g1.ColSAWName.Index)
            PressDelete(g1.DgvSAW)
            Assert.False(SAWRow(op.Htr, 2).Configured)
            Assert.Equal(DataRowState.Modified, SAWRow(op.Htr, 2).RowState)
            Assert.Equal(3, g1.DgvSAW.RowCount)
            Assert.Equal({"S00141402"}, op.Available())
        End Using
    End Sub

    ''' <summary>A sensor's name is typed in its group's grid.</summary>
    <Fact>
    Public Sub ASensorIsRenamedInItsGroup()
        Using op As New OpenedPage(StandIn)
            Dim g2 As SensorGroup = op.Group(2)
            TypeInCell(g2.DgvSAW, 0, g2.ColSAWName.Index, "Busbar L1")
            g2.DgvSAW.CurrentCell = g2.DgvSAW.Rows(1).Cells(g2.ColSAWName.Index)
            Assert.Equal("Busbar L1", SAWRow(op.Htr, 4).SAWName)
            Assert.Equal(DataRowState.Modified, SAWRow(op.Htr, 4).RowState)
        End Using
    End Sub

    ''' <summary>
    ''' A group's name is typed in its panel and kept when the panel is left; its antenna
    ''' pair shows on the panel.
    ''' </summary>
    <Fact>
    Public Sub AGroupIsRenamedInItsPanel()
        Using op As New OpenedPage(StandIn)
            Dim g4 As SensorGroup = op.Group(4)
            TypeInBox(g4.TxtGroupName, "Feeder 4")
            Assert.Equal(String.Empty, GroupRow(op.Htr, 4).Name)
            op.Page.DgvAvailableSAW.Focus()
            Assert.Equal("Feeder 4", GroupRow(op.Htr, 4).Name)
            Assert.Equal(DataRowState.Modified, GroupRow(op.Htr, 4).RowState)
            Assert.Equal("Antenna pair 2A && 2B", g4.LblAntPair.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Alarm thresholds typed in a group's grid; text that is no number is refused by the grid;
    ''' the relay box is kept as soon as it is ticked.
    ''' </summary>
    <Fact>
    Public Sub AGroupsAlarmThresholdsAreEdited()
        Using op As New OpenedPage(StandIn)
            Dim g2 As SensorGroup = op.Group(2)
            Dim over As DS_GUI_SWG.GROUP_PARAMRow = CType(CType(g2.DgvParams.Rows(0).DataBoundItem, DataRowView).Row, DS_GUI_SWG.GROUP_PARAMRow)
            TypeInCell(g2.DgvParams, 0, g2.ColParamWarningValue.Index, "92.5")
            g2.DgvParams.CurrentCell = g2.DgvParams.Rows(0).Cells(g2.ColParamEnabled.Index)
            Raise(g2.DgvParams, "OnCellContentClick", New DataGridViewCellEventArgs(g2.ColParamEnabled.Index, 0))
            Assert.True(over.RelayEnabled)
            TypeInCell(g2.DgvParams, 0, g2.ColParamAlarmValue.Index, "abc")
            Assert.True(g2.DgvParams.IsCurrentCellInEditMode)
            g2.DgvParams.CancelEdit()
            g2.DgvParams.CurrentCell = g2.DgvParams.Rows(1).Cells(g2.ColParamWarningValue.Index)
            Assert.Equal({92.5, 105.0}, {over.Warn, over.Alert})
            Assert.Equal(DataRowState.Modified, over.RowState)
        End Using
    End Sub

    ''' <summary>
    ''' SAVE puts the reader in DIAG mode, sends the changed groups and sensors with progress in
    ''' the status bar, and the reader opened again gives the saved configuration. A save with nothing
    ''' changed is reported done.
    ''' </summary>
    <Fact>
    Public Sub SaveSendsTheConfigurationToTheReader()
        OpenedPage.Imported("T1414V")
        Using standIn_ As New StandInProcess("127.0.9.114", "1000011414", "SAW save")
            Using op As New OpenedPage(standIn_)
                Dim saved As Reader.StatusBoolEvtArgs = Nothing
                AddHandler op.Htr.EvtSAWsSaved, Sub(s, e) saved = e
                op.Page.BtnSave_Click(op.Page.BtnSave, EventArgs.Empty)
                Assert.True(StandInProcess.Until(Function() saved IsNot Nothing))
                Assert.True(saved.Status)
                Assert.Equal("DIAG", op.Htr.HTRMode)

                saved = Nothing
                op.Status.Clear()
                Dim g1 As SensorGroup = op.Group(1)
                TypeInBox(g1.TxtGroupName, "Main bus A")
                TypeInCell(g1.DgvParams, 0, g1.ColParamWarningValue.Index, "92.5")
                g1.DgvParams.CurrentCell = g1.DgvParams.Rows(1).Cells(g1.ColParamWarningValue.Index)
                TypeInCell(g1.DgvSAW, 1, g1.ColSAWName.Index, "Busbar L2")
                g1.DgvSAW.CurrentCell = g1.DgvSAW.Rows(0).Cells(g1.ColSAWName.Index)
                op.Drop("T1414V", op.Group(3), -1)
                Dim g2 As SensorGroup = op.Group(2)
                ' The relay box of group 2's first alarm ticked.
                g2.DgvParams.CurrentCell = g2.DgvParams.Rows(0).Cells(g2.ColParamEnabled.Index)
                Raise(g2.DgvParams, "OnCellContentClick", New DataGridViewCellEventArgs(g2.ColParamEnabled.Index, 0))
                TypeInCell(g2.DgvParams, 1, g2.ColParamWarningValue.Index, "12")
                g2.DgvParams.CurrentCell = g2.DgvParams.Rows(0).Cells(g2.ColParamWarningValue.Index)
                op.Page.BtnSave_Click(op.Page.BtnSave, EventArgs.Empty)
                Assert.False(op.Page.UscSAWGroups.Enabled)
                Assert.True(StandInProcess.Until(Function() saved IsNot Nothing))
                Assert.True(saved.Status)
                Assert.True(op.Page.UscSAWGroups.Enabled)
                Assert.Contains(Texts.CMP_CSAW_MSG_SAW_SAVING, op.Status)
                Assert.Equal(Texts.CNT_MISC_FORMAT_MSG_SAW_SAVED, op.Status.Last())
                Assert.False(DSController.DtsGUI.ConfigSAWModified)
            End Using
            ' The reader opened again gives what was saved.
            Using op As New OpenedPage(standIn_)
                Dim g1 As SensorGroup = op.Group(1), g2 As SensorGroup = op.Group(2)
                Assert.Equal("Main bus A", g1.TxtGroupName.Text)
                Assert.Equal(92.5, CDbl(g1.DgvParams.Rows(0).Cells(g1.ColParamWarningValue.Index).Value))
                Assert.Equal(12.0, CDbl(g2.DgvParams.Rows(1).Cells(g2.ColParamWarningValue.Index).Value))
                Assert.Equal({True, False}, g2.DgvParams.Rows.Cast(Of DataGridViewRow).Select(Function(r) CBool(r.Cells(g2.ColParamEnabled.Index).Value)))
                Assert.Equal("Busbar L2", SAWRow(op.Htr, 2).SAWName)
                Assert.True(GroupRow(op.Htr, 3).Configured)
                Assert.Equal("T1414V", SAWRow(op.Htr, 7).SN_SAW)
            End Using
        End Using
    End Sub

    ''' <summary>A second SAVE with nothing changed (the reader still in DIAG) gives the groups back; a later edit is sent.</summary>
    <Fact>
    Public Sub ASecondSaveWithNothingChangedLeavesTheGroupsEnabled()
        Using standIn_ As New StandInProcess("127.0.9.115", "1000011415", "SAW save twice")
            Using op As New OpenedPage(standIn_)
                Dim saved As Integer
                AddHandler op.Htr.EvtSAWsSaved, Sub(s, e) saved += 1
                Dim save As Action = Sub()
                                         Dim n As Integer = saved + 1
                                         op.Page.BtnSave_Click(op.Page.BtnSave, EventArgs.Empty)
                                         Assert.True(StandInProcess.Until(Function() saved = n))
                                         Assert.True(op.Page.UscSAWGroups.Enabled)
                                     End Sub
                TypeInBox(op.Group(1).TxtGroupName, "Main bus A")
                op.Page.DgvAvailableSAW.Focus()
                save()
                save()
                TypeInBox(op.Group(1).TxtGroupName, "Main bus B")
                op.Page.DgvAvailableSAW.Focus()
                save()
            End Using
            Using op As New OpenedPage(standIn_)
                Assert.Equal("Main bus B", op.Group(1).TxtGroupName.Text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' CANCEL brings back the configuration read from the reader; leaving the page with edits
    ''' asks first: No stays on the page with the edits, Yes leaves it and drops them.
    ''' </summary>
    <Fact>
    Public Sub EditsAreDiscardedByCancelOrWhenLeavingThePage()
        OpenedPage.Imported("T1414X")
        Using op As New OpenedPage(StandIn)
            Dim g1 As SensorGroup = op.Group(1), g5 As SensorGroup = op.Group(5)
            TypeInBox(g1.TxtGroupName, "Main bus A")
            Assert.True(g1.DgvSAW.Focus())
            op.Drop("T1414X", g5, 0)
            Assert.True(op.Page.BtnCancel.Focus())
            op.Page.BtnCancel_Click(op.Page.BtnCancel, EventArgs.Empty)
            Assert.Equal("Group 1", GroupRow(op.Htr, 1).Name)
            Assert.Equal("Group 1", g1.TxtGroupName.Text)
            Assert.False(SAWRow(op.Htr, 13).Configured)
            Assert.Equal({"T1414X"}, op.Available())
            Assert.False(DSController.DtsGUI.ConfigSAWModified)

            TypeInBox(g5.TxtGroupName, "Feeder 5")
            Assert.True(op.Page.BtnSave.Focus())
            Assert.Equal(1, Answering(DialogResult.No, Sub() Assert.False(op.Main.ShowPage(MainContent.HTRPageIndex.CONFIG_HTR))))
            Assert.Same(op.Page, op.Main.ActivePage)
            Assert.Equal("Feeder 5", GroupRow(op.Htr, 5).Name)
            Assert.Equal(1, Answering(DialogResult.Yes, Sub() Assert.True(op.Main.ShowPage(MainContent.HTRPageIndex.CONFIG_HTR))))
            Assert.Same(op.Main.UscConfigHTR, op.Main.ActivePage)
            Assert.Equal(String.Empty, GroupRow(op.Htr, 5).Name)
            Assert.False(DSController.DtsGUI.ConfigSAWModified)
        End Using
    End Sub

End Class

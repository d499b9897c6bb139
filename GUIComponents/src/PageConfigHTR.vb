' Settings page for a transceiver device. It shows the device's identity, firmware, name, RS485
' and Ethernet settings, clock, SD card and battery state, and sends the user's changes back
' through ObjHTR. When a device is loaded, GraphicLoadSAW fills the page in two ways: the Set
' methods copy values already held by HTR into controls, and the Get methods send requests whose
' answers arrive later through the ObjHTR event handlers here. The flags booInitRS and
' booIgnoreTempUnit stop control-change handlers from writing back values that the code itself is
' displaying. A firmware update shares enmTypeUpdateFW and nbBlocksUpdateFW between the click
' handler, TimerTick progress reporting and the done and fail handlers, which clear them through
' EndUpdateFW.
Imports Core
Imports Reader
Imports SAWSensor
Imports CommFireFly
Imports System.Net
Imports System.IO
Imports GUIController

''' <summary>
''' Class representing the page features involving the settings page for compatible transceivers.
''' </summary>
Public Class PageConfigHTR
    Inherits PageConfigBase
    Implements IEthernetSettings

#Region "Constants"

    ''' <summary>
    ''' Format of the battery level.
    ''' </summary>
    Public Const FMT_BATTERY_LEVEL As String = "###.0"

#End Region

#Region "Enumerations"

    ''' <summary>
    ''' Types of tabs that determine the type of configuration the user is about to do.
    ''' </summary>
    Enum TransceiverSettingsTabPageType As Byte
        ''' <summary>
        ''' Byte-backed members, numbered 0 to 4 in declaration order.
        ''' </summary>
        GENERAL
        APPLICATION
        RS485
        ETHERNET
        ADVANCED
    End Enum

    ''' <summary>
    ''' Types of tabs that determine the type of informations the user wants to see.
    ''' </summary>
    Enum TabPageType As Byte
        ''' <summary>
        ''' Byte-backed members, numbered 0 to 2 in declaration order.
        ''' </summary>
        SPECIFICATIONS
        SETTINGS
        CONFIGURATION
    End Enum

    ''' <summary>
    ''' Type representing the possible images in the PCB tree link with each item.
    ''' </summary>
    Protected Enum TransceiverConfigurationTreeViewImages As Byte
        ''' <summary>
        ''' Byte-backed members, numbered 0 to 5 in declaration order.
        ''' </summary>
        READER
        SAW_SENSOR
        PD_SENSOR
        ANALOG_INPUT
        ANALOG_OUTPUT
        INFORMER
    End Enum

#End Region

#Region "Fields"
    ''' <summary>
    ''' Which firmware is being sent. NotifyEndUpdateDone ignores a done event while this is NONE,
    ''' and CloseHTR and EndUpdateFW put it back to NONE.
    ''' </summary>
    Protected enmTypeUpdateFW As FireFly.BlockType = FireFly.BlockType.NONE
    ''' <summary>
    ''' Block count returned by ObjHTR.UpdateFW. TimerTick reports progress only while this is
    ''' non-zero, so resetting it to 0 stops progress reporting.
    ''' </summary>
    Protected nbBlocksUpdateFW As Integer = 0

    ''' <summary>
    ''' Set in LklUpdateFirmware_Click from the user's answer, and only for a main firmware update.
    ''' NotifyEndUpdateDone reads it to add the database-restored sentence.
    ''' </summary>
    Protected booPreserveDB As Boolean
    ''' <summary>
    ''' True while SetRS485Settings selects combo items from device values, so the
    ''' SelectedIndexChanged handlers do not send those same values back to the device.
    ''' </summary>
    Protected booInitRS As Boolean = False
    ''' <summary>
    ''' Starts True so that radio-button changes made before DisplayTempUnit first runs are not
    ''' treated as user choices.
    ''' </summary>
    Protected booIgnoreTempUnit As Boolean = True
    ''' <summary>
    ''' When set, the next newly checked radio button clears it and skips the confirmation prompt.
    ''' In this class it is only ever cleared.
    ''' </summary>
    Protected booTempUnitChangeCancelled As Boolean = False

#End Region

#Region "Builder"

    ''' <summary>
    ''' Fills the four RS485 combo boxes before any device is shown, so SetRS485Settings can later
    ''' select the device's values from their items.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.

        Me.InitializeComponent()

        GUIController.MiscellaneousFunctions.FillCboModbusAddress(CboRS485AddressHTR)
        GUIController.MiscellaneousFunctions.FillCboBaudRate(CboRS485BaudRateHTR)
        GUIController.MiscellaneousFunctions.FillCboParity(CboRS485ParityHTR)
        GUIController.MiscellaneousFunctions.FillCboStopBit(CboRS485StopBitsHTR)

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Set the names of the device using the information stored in the <see cref="HTR"/> property.
    ''' </summary>
    Protected Sub SetProduct()
        Try
            ' With no device loaded the label keeps its current text.
            If IsNothing(HTR) = True Then Exit Sub
            Me.LblHTRProductAndSN.Text = HTR.ProductString + " " +
                                         HTR.SNMain10Chars
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Set the version of the firmware using the information stored in the <see cref="HTR"/> property.
    ''' </summary>
    Protected Sub SetFW()
        Try
            If IsNothing(HTR) = True Then Exit Sub
            Me.LblMainBoardFW.Text = "Main firmware v" + HTR.FWVersion
            ' The PDD version is shown only when ObjHTR reports the PDD status text "Alive". Any
            ' other status shows the no-detection text instead.
            If (ObjHTR.PDDStatus = "Alive") Then
                Me.LblPDDBoardFW.Text = "PDD firmware v" + HTR.FWVersionPDD
            Else
                Me.LblPDDBoardFW.Text = "No partial discharge detection"
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Set the picture of the device using the information stored in the <see cref="HTR"/> property.
    ''' </summary>
    Protected Sub SetImage()
        Try
            If IsNothing(HTR) = True Then Exit Sub
            Me.PcbItemPicture.Image = HTR.StaticImage
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Set the name of the device using the information stored in the <see cref="HTR"/> property.
    ''' </summary>
    Protected Sub SetName()
        Try
            ' With no device the name box is emptied and disabled, so TxtHTRName_KeyUp cannot send
            ' a name for a missing device.
            If IsNothing(HTR) = True Then
                Me.TxtHTRName.Text = String.Empty
                Me.TxtHTRName.Enabled = False
            Else
                Me.TxtHTRName.Text = HTR.TransceiverName
                Me.TxtHTRName.Enabled = True
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Set the Modbus settings of this device.
    ''' </summary>
    Protected Sub SetRS485Settings()
        If IsNothing(HTR) Then Exit Sub

        ' Must stay True until all four SelectedItem assignments are done, because each assignment
        ' raises SelectedIndexChanged. Resetting it after the Try, rather than inside it, clears
        ' the flag even when an assignment throws.
        booInitRS = True ' To avoid applying settings back

        Try

            ' The parity text is run through FormatStringWithUpperCaseFirstLetter before being
            ' used as the selected item. CboRS485ParityHTR_SelectedIndexChanged upper-cases it
            ' again to parse the enum.
            Dim strParity As String = HTR.ModbusNetworkParity
            Tools.FormatStringWithUpperCaseFirstLetter(strParity, String.Empty, String.Empty)

            ' Setting SelectedItem to a value not in a combo's list leaves that combo's selection
            ' unchanged.
            Me.CboRS485AddressHTR.SelectedItem = HTR.ModbusNetworkAddress
            Me.CboRS485BaudRateHTR.SelectedItem = HTR.ModbusNetworkBaudrate
            Me.CboRS485ParityHTR.SelectedItem = strParity
            Me.CboRS485StopBitsHTR.SelectedItem = HTR.StopBit

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        booInitRS = False ' To stop ignoring

    End Sub

    ''' <summary>
    ''' Set the IP address, the subnet mask and the default gateway according to the <see cref="HTR"/> settings.
    ''' </summary>
    Protected Sub SetIPSettings()

        If IsNothing(HTR) Then Exit Sub

        Try
            ' The three addresses are copied into locals first, so each null check and ToString
            ' uses one value read from the settings object.
            Dim curIPSet As TransceiverEthernetSettings = HTR.EthernetSettings
            ' We create temporary IP to avoid setting address value to the textboxes everytime we read the value
            Dim curIPAddKey As IPAddress = curIPSet.IPv4Address
            Dim curIPAddMask As IPAddress = curIPSet.subnetMask
            Dim curIPAddGate As IPAddress = curIPSet.defaultGateway
            curIPSet = Nothing
            Me.TxtIPAddressHTR.Text = If(Not IsNothing(curIPAddKey), curIPAddKey.ToString, "0.0.0.0")
            Me.TxtIPSubnetMaskHTR.Text = If(Not IsNothing(curIPAddMask), curIPAddMask.ToString, "0.0.0.0")
            Me.TxtIPDefaultGatewayHTR.Text = If(Not IsNothing(curIPAddGate), curIPAddGate.ToString, "0.0.0.0")
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Sends the text box content as the new device name. Called only when Enter is pressed in
    ''' TxtHTRName.
    ''' </summary>
    Protected Sub UpdateHTRName()
        Try
            ObjHTR.SetName(Me.TxtHTRName.Text)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lets RbtTempUnit_CheckedChanged run DisplayTempUnit through Control.Invoke.
    ''' </summary>
    Public Delegate Sub TempUnitDisplayer()
    ''' <summary>
    ''' Sets both radio buttons from ObjHTR.TempUnitEnm while booIgnoreTempUnit is True, so the
    ''' CheckedChanged events these assignments raise are skipped and no confirmation prompt
    ''' appears.
    ''' </summary>
    Protected Sub DisplayTempUnit()
        booIgnoreTempUnit = True

        Try
            RbtCelsius.Checked = ObjHTR.TempUnitEnm = TemperatureUnitManager.TypeTempUnit.CELSIUS
            ' Fahrenheit is checked for any unit other than CELSIUS.
            RbtFahrenheit.Checked = Not RbtCelsius.Checked
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        booIgnoreTempUnit = False
    End Sub

    ''' <summary>
    ''' Overridable so derived pages can replace the completion handling.
    ''' </summary>
    Protected Overridable Sub ObjHTR_EvtFWUpdateDone(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtFWUpdateDone
        NotifyEndUpdateDone()
    End Sub

    Protected Overridable Sub ObjHTR_EvtFWUpdateFail(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtFWUpdateFail
        NotifyEndUpdateFail()
    End Sub

    ''' <summary>
    ''' The cursor was switched to wait by LklDownloadDB_Click. This completion event puts it back.
    ''' </summary>
    Private Sub ObjHTR_EvtDbDownloadDone(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtDbDownloadDone
        Me.Cursor = Cursors.Default
        SetCommStatus(Texts.CMP_CHTR_MSG_DB_DOWNLOADED, My.Settings.FormForeColor, My.Resources.OK16, 255, StatusType.INFO)
        MessageBox.Show(Texts.CMP_CHTR_MSG_DB_DOWNLOADED, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ObjHTR_EvtDbDownloadFail(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtDbDownloadFail
        Me.Cursor = Cursors.Default
        SetCommStatus(Texts.CMP_CHTR_MSG_DB_DOWNLOAD_FAILED, My.Settings.ErrorCol, My.Resources.Error16, 255, StatusType.INFO)
        MessageBox.Show(Texts.CMP_CHTR_MSG_DB_DOWNLOAD_FAILED, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub ObjHTR_EvtDbUploadDone(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtDbUploadDone
        Me.Cursor = Cursors.Default
        SetCommStatus(Texts.CMP_CHTR_MSG_DB_UPLOADED, My.Settings.FormForeColor, My.Resources.OK16, 255, StatusType.INFO)
        MessageBox.Show(Texts.CMP_CHTR_MSG_DB_UPLOADED, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The device is reset after a successful database upload only if a device is still loaded.
        If IsNothing(HTR) = True Then Exit Sub
        ObjHTR.Reset()
    End Sub

    Private Sub ObjHTR_EvtDbUploadFail(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtDbUploadFail
        Me.Cursor = Cursors.Default
        SetCommStatus(Texts.CMP_CHTR_MSG_DB_UPLOAD_FAILED, My.Settings.ErrorCol, My.Resources.Error16, 255, StatusType.INFO)
        MessageBox.Show(Texts.CMP_CHTR_MSG_DB_UPLOAD_FAILED, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub ObjHTR_EvtGetSDCardParams(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtGetSDCardParams
        Dim strTotalSize As String = String.Empty
        Dim strAvailableSize As String = String.Empty

        Try

            With ObjHTR.SDCard
                ' At this outer level WARNING means the card is reported as not present. At the
                ' inner FreeSizeStatus level WARNING means the card is almost full.
                Select Case .Status
                    Case JSonSDStatus.SDCardStatus.OK
                        ' Get statistics and color progress bar
                        Select Case .FreeSizeStatus
                            ' OK and WARNING both fill the bar with PercentOccupied and format
                            ' free and total sizes. They differ only in colour and in which format
                            ' text is used.
                            Case JSonSDStatus.SDCardStatus.OK
                                Me.PrbSDCardSizeHTR.ProgressColor = My.Settings.HighCol
                                Me.PrbSDCardSizeHTR.PercentValue = .PercentOccupied
                                ' FreeSizeStatus reuses SDCardStatus, where OK means space is
                                ' normal. CRITICAL leaves the progress bar at its previous value
                                ' and colour.
                                Tools.FormatByteSize(.FreeSize, strAvailableSize)
                                Tools.FormatByteSize(.TotalSize, strTotalSize)
                                Me.LblSDCardStatistics.Text = String.Format(Texts.CMP_CHTR_FMT_DETAILS_SD_CARD_PRESENT, strAvailableSize, strTotalSize)
                                Me.LblSDCardStatistics.ForeColor = My.Settings.FormForeColor
                            Case JSonSDStatus.SDCardStatus.WARNING
                                Me.PrbSDCardSizeHTR.ProgressColor = My.Settings.WarnCol
                                Me.PrbSDCardSizeHTR.PercentValue = .PercentOccupied
                                Tools.FormatByteSize(.FreeSize, strAvailableSize)
                                Tools.FormatByteSize(.TotalSize, strTotalSize)
                                Me.LblSDCardStatistics.Text = String.Format(Texts.CMP_CHTR_FMT_DETAILS_SD_ALMOST_FULL, strAvailableSize, strTotalSize)
                                Me.LblSDCardStatistics.ForeColor = My.Settings.WarnCol
                            ' Only the label changes here. The bar keeps whatever it last showed.
                            Case JSonSDStatus.SDCardStatus.CRITICAL
                                Me.LblSDCardStatistics.Text = Texts.CMP_CHTR_FMT_DETAILS_SD_FULL
                                Me.LblSDCardStatistics.ForeColor = My.Settings.ErrorCol
                        End Select

                    Case JSonSDStatus.SDCardStatus.[ERROR]
                        Me.LblSDCardStatistics.Text = Texts.CMP_CHTR_FMT_DETAILS_SD_NOT_READY
                        Me.LblSDCardStatistics.ForeColor = My.Settings.ErrorCol

                    Case JSonSDStatus.SDCardStatus.WARNING
                        ' Get statistics
                        Me.LblSDCardStatistics.Text = Texts.CMP_CHTR_FMT_DETAILS_SD_CARD_NOT_PRESENT
                        Me.LblSDCardStatistics.ForeColor = My.Settings.FormForeColor

                End Select
            End With

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Raised by the device object after an RS485 change. The warning names the device by product
    ''' string and 10-character serial.
    ''' </summary>
    Private Sub ObjHTR_EvtRSSettingsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtRSSettingsChanged
        MessageBox.Show(String.Format(Texts.CMP_CHTR_MSG_RS485_CHANGED, ObjHTR.ProductString, ObjHTR.SNMain10Chars), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub ObjHTR_EvtBatteryLevelReceived(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtBatteryLevelReceived
        Dim strLevel As String

        Try
            ' The bar percentage is set before the status switch, so it updates even if the colour
            ' or image lines below throw.
            Me.PrbBatteryHealth.PercentValue = ObjHTR.BatteryPercent


            Select Case ObjHTR.BatteryStatus

                ' Any status other than CRITICAL or WARNING is shown with the OK colours and
                ' full-battery image.
                Case BatteryVoltageLevel.CRITICAL
                    Me.LblBatteryStatistics.ForeColor = My.Settings.ErrorCol
                    Me.PrbBatteryHealth.ProgressColor = My.Settings.ErrorCol
                    Me.LblBatteryStatistics.Image = My.Resources.BatteryEmpty32
                    strLevel = Texts.CMP_CHTR_STS_BATTERY_LEVEL_CRITICAL

                Case BatteryVoltageLevel.WARNING
                    Me.LblBatteryStatistics.ForeColor = My.Settings.WarnCol
                    Me.PrbBatteryHealth.ProgressColor = My.Settings.WarnCol
                    Me.LblBatteryStatistics.Image = My.Resources.BatteryLow32
                    strLevel = Texts.CMP_CHTR_STS_BATTERY_LEVEL_LOW

                Case Else
                    Me.LblBatteryStatistics.ForeColor = My.Settings.FormForeColor
                    Me.PrbBatteryHealth.ProgressColor = My.Settings.HighCol
                    Me.LblBatteryStatistics.Image = My.Resources.BatteryFull32
                    strLevel = Texts.CMP_CHTR_STS_BATTERY_LEVEL_OK
            End Select

            ' FMT_BATTERY_LEVEL gives one decimal and no forced leading zero. For example, 3.456
            ' becomes "3.5" and 0.4 becomes ".4". The level and the fixed 3.2 fill the chosen
            ' format string's two placeholders.
            Me.LblBatteryStatistics.Text = String.Format(strLevel, Format(ObjHTR.BatteryLevel, FMT_BATTERY_LEVEL), Format(3.2, FMT_BATTERY_LEVEL))

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub ObjHTR_EvtDateReceived(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtDateReceived
        Dim booToChange As Boolean
        Try
            ' Only day, month and year are compared, device UTC against local time. A device clock
            ' that differs only by hours on the same calendar day raises no prompt.
            booToChange = (ObjHTR.UTCDateTime.Day <> DateAndTime.Now.Day OrElse ObjHTR.UTCDateTime.Month <> DateAndTime.Now.Month OrElse ObjHTR.UTCDateTime.Year <> DateAndTime.Now.Year)

            If booToChange = True Then
                If MessageBox.Show(String.Format(Texts.CMP_CHTR_FMT_MSG_SYNC_DATE, ObjHTR.UTCDateTime.ToString("MM'/'dd'/'yy"), DateAndTime.Now.ToString("MM'/'dd'/'yy HH':'mm':'ss")), My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    ' Assigning the picker raises HTRDateTime_ValueChanged, which sends the date
                    ' to the device and updates ObjHTR.UTCDateTime. The assignment on the next
                    ' lines therefore seeds the clock with the newly set value.
                    DateTimeToSet.Value = DateAndTime.Now
                End If
            End If

            ' Seeds the local clock that TmrClock_Tick advances by one second per tick. The device
            ' is not queried again.
            curDateTime = ObjHTR.UTCDateTime
            TmrClock.Start()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub


    Private Sub ObjHTR_EvtIPSettingsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtIPSettingsChanged
        MessageBox.Show(String.Format(Texts.CMP_CHTR_MSG_IP_CHANGED, ObjHTR.ProductString, ObjHTR.SNMain10Chars), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub ObjHTR_EvtGetTempUnit(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtGetTempUnit
        DisplayTempUnit()
    End Sub

    ''' <summary>
    ''' Clicking one radio button raises CheckedChanged on both: the one being unchecked and the one
    ''' being checked. Only the newly checked sender reaches the prompt, and booIgnoreTempUnit
    ''' blocks re-entry while a prompt or DisplayTempUnit is running.
    ''' </summary>
    Private Sub RbtTempUnit_CheckedChanged(sender As Object, e As EventArgs) Handles RbtFahrenheit.CheckedChanged, RbtCelsius.CheckedChanged
        If booIgnoreTempUnit = True Then Exit Sub
        booIgnoreTempUnit = True

        Try
            Dim rbtSender As RadioButton
            Dim enmUnit As TemperatureUnitManager.TypeTempUnit

            rbtSender = CType(sender, RadioButton)
            ' Each radio button's Tag must hold a value convertible to Byte that matches a
            ' TypeTempUnit member.
            enmUnit = CType(rbtSender.Tag, Byte)

            If rbtSender.Checked = True Then
                If booTempUnitChangeCancelled = True Then
                    booTempUnitChangeCancelled = False
                Else
                    If MessageBox.Show(String.Format(Texts.CMP_CHTR_FMT_MSG_CONFIRM_TEMP_SWITCH, TemperatureUnitManager.TempUnitName(enmUnit)), My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                        ObjHTR.SetTempUnit(enmUnit)
                    Else
                        Invoke(New TempUnitDisplayer(AddressOf DisplayTempUnit))
                    End If
                End If
            End If


        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        booIgnoreTempUnit = False

    End Sub

#Region "Buttons management"

    ''' <summary>
    ''' Reuses the firmware file dialog for picking a database save target.
    ''' </summary>
    Private Sub LklDownloadDB_Click(sender As Object, e As EventArgs) Handles LklDownloadDB.Click
        Try
            With OfdFirmware
                .Filter = Texts.CMP_CHTR_DB_FILES_DESC
                .FileName = "DB_" & ObjHTR.SNMain10Chars
                ' Set to False so the user can type a new file name to download into.
                .CheckFileExists = False
                If (.ShowDialog() <> Windows.Forms.DialogResult.OK OrElse String.IsNullOrWhiteSpace(.FileName)) Then Exit Sub
                ObjHTR.DownloadDB(.FileName)
                ' The wait cursor stays until EvtDbDownloadDone or EvtDbDownloadFail restores it,
                ' or until the catch below does if DownloadDB throws.
                Me.Cursor = Cursors.WaitCursor
                SetCommStatus("Download database in progress...", My.Settings.WarnCol, My.Resources.Firmware16, 255, StatusType.INFO)
            End With
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LklUploadDB_Click(sender As Object, e As EventArgs) Handles LklUploadDB.Click
        Try
            With OfdFirmware
                .Filter = Texts.CMP_CHTR_DB_FILES_DESC
                .FileName = "DB_" & ObjHTR.SNMain10Chars
                .CheckFileExists = True
                ' Besides the dialog's own existence check, the file is tested again before
                ' upload.
                If (.ShowDialog() <> Windows.Forms.DialogResult.OK OrElse File.Exists(.FileName) = False) Then Exit Sub
                ObjHTR.UploadDB(.FileName)
                Me.Cursor = Cursors.WaitCursor
                SetCommStatus("Upload database in progress...", My.Settings.WarnCol, My.Resources.Firmware16, 255, StatusType.INFO)

            End With
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' One handler serves both update links. Which firmware is sent depends only on whether the
    ''' sender is LklUpdateMainFW.
    ''' </summary>
    Protected Sub LklUpdateFirmware_Click(sender As Object, e As EventArgs) Handles LklUpdatePDDFW.Click, LklUpdateMainFW.Click
        Dim strFormatFW As String
        Dim strNameFW As String
        Dim booMainFW As Boolean
        Dim strFWExt As String = ".bin"

        If HTR Is Nothing Then Exit Sub

        Try
            booMainFW = (sender Is LklUpdateMainFW)
            If booMainFW = True Then
                ' The update type is recorded before the file dialog. NotifyEndUpdateDone and
                ' NotifyEndUpdateFail later read it to choose their messages.
                enmTypeUpdateFW = FireFly.BlockType.FW_MAIN
                strFormatFW = Texts.CMP_CHTR_FW_TYPE_MAIN
                strNameFW = DataSaveInFile.MAIN_ENCRYPTED_FIRMWARE_FILE_NAME
            Else
                enmTypeUpdateFW = FireFly.BlockType.FW_PDD
                strFormatFW = Texts.CMP_CHTR_FW_TYPE_PDD
                strNameFW = DataSaveInFile.PDD_FIRMWARE_FILE_NAME
                ' A PDD update is refused when the device reports no PDD board.
                If ObjHTR.PDDStatusEnm = PDDState.NONE Then
                    MessageBox.Show(Texts.CMP_CHTR_FMT_MSG_NO_PDD_TO_UPDATE, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            With OfdFirmware
                .Filter = String.Format(Texts.CMP_CHTR_MSG_OFD_FW_FILES_FILTER, strFWExt)
                .Title = Texts.CMP_CHTR_MSG_OFD_INVITE
                .FileName = strNameFW
                If (.ShowDialog() <> DialogResult.OK OrElse String.IsNullOrWhiteSpace(.FileName)) Then Exit Sub
            End With

            ' If the user has asked for a main FW update, we ask if he'd like to downolad the database so we can restore it when update is over
            If booMainFW = True Then
                ' Only a main firmware update offers to preserve the database. Answering Yes adds
                ' the restored-database note to the success message.
                booPreserveDB = MessageBox.Show(Texts.CMP_CHTR_MSG_SAVE_DB, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes
            Else
                booPreserveDB = False
            End If

            Me.Cursor = Cursors.WaitCursor
            ' The result drives the next steps. -1 silently clears the count. 0 warns that the
            ' update cannot be done. Any other value keeps the wait cursor and a non-zero count,
            ' so TimerTick reports progress until a done or fail event arrives.
            nbBlocksUpdateFW = ObjHTR.UpdateFW(OfdFirmware.FileName, booMainFW, booPreserveDB)

            Select Case nbBlocksUpdateFW
                Case -1
                    nbBlocksUpdateFW = 0
                    Me.Cursor = Cursors.Default
                Case 0
                    ' Impossible command (too big or data relative issues)
                    MessageBox.Show(Texts.CMP_CHTR_MSG_CANNOT_UPDATE, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Case Else

            End Select
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation before resetting. A No answer leaves the device untouched.
    ''' </summary>
    Protected Sub BtnResetHTR_Click(sender As Object, e As EventArgs) Handles LklReset.LinkClicked
        If IsNothing(HTR) Then Exit Sub
        If MessageBox.Show(Texts.CMP_CHTR_FMT_MSG_CONFIRM_RESET, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ObjHTR.Reset()
    End Sub

    ''' <summary>
    ''' Asks for confirmation before erasing the device database.
    ''' </summary>
    Protected Sub BtnEraseDataBase_Click(sender As Object, e As EventArgs) Handles LklEraseDB.LinkClicked
        If IsNothing(HTR) Then Exit Sub
        If MessageBox.Show(Texts.CMP_CHTR_FMT_MSG_CONFIRM_ERASE_DB, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ObjHTR.EraseDB()
    End Sub

#End Region

#End Region

#Region "Events definition"

    ''' <summary>
    ''' Builds the three addresses from the text boxes and validates them. Errors are gathered into
    ''' one list, so all problems appear in a single message.
    ''' </summary>
    Private Sub LklApplyEthernetSettings_LinkClicked(sender As Object, e As EventArgs) Handles LklApplyEthernet.LinkClicked
        Dim IPAdress As SAWSensor.TransceiverEthernetSettings = Nothing
        Dim objListErrors As New List(Of String)

        Try

            If Me.ObjHTR Is Nothing Then Exit Sub

            ' Get address and control contents.
            If Not System.Net.IPAddress.TryParse(Me.TxtIPAddressHTR.Text, IPAdress.IPv4Address) Then objListErrors.Add(String.Format(Texts.CMP_CHTR_MSG_IP_INVALID, Me.TxtIPAddressHTR.Text, Texts.CMP_CHTR_MSG_IPHTR, Me.ObjHTR.ProductString, Me.ObjHTR.SNMain10Chars))
            If Not System.Net.IPAddress.TryParse(Me.TxtIPSubnetMaskHTR.Text, IPAdress.subnetMask) Then objListErrors.Add(String.Format(Texts.CMP_CHTR_MSG_IP_INVALID, Me.TxtIPSubnetMaskHTR.Text, Texts.CMP_CHTR_MSG_IPMASK, Me.ObjHTR.ProductString, Me.ObjHTR.SNMain10Chars))
            If Not System.Net.IPAddress.TryParse(Me.TxtIPDefaultGatewayHTR.Text, IPAdress.defaultGateway) Then objListErrors.Add(String.Format(Texts.CMP_CHTR_MSG_IP_INVALID, Me.TxtIPDefaultGatewayHTR.Text, Texts.CMP_CHTR_MSG_IPGATEWAY, Me.ObjHTR.ProductString, Me.ObjHTR.SNMain10Chars))
            ' TestIPSettings runs even after a parse failure. A null address there makes it return
            ' False, so its configuration error is added as well.
            If TestIPSettings(IPAdress.IPv4Address, IPAdress.subnetMask, IPAdress.defaultGateway) <> True Then objListErrors.Add(Texts.CMP_CHTR_MSG_IP_INVALID_CONFIG)
            If objListErrors.Count > 0 Then
                ' There's something wrong here
                Dim strErrors As String = Join(objListErrors.ToArray, vbCrLf)
                MessageBox.Show(strErrors, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' On any error the text boxes are reloaded from the device's current settings,
                ' discarding the user's input.
                SetIPSettings()
            Else
                ' All seems to be on right track...
                Me.ObjHTR.SetEthernetSettings(Me) ' Me is an IEthernetSettings
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the gateway lies in the address's subnet and every mask octet has one
    ''' of the allowed forms. Any exception, including a null argument, is reported and gives False.
    ''' </summary>
    Private Function TestIPSettings(addr_ As IPAddress, mask_ As IPAddress, gat_ As IPAddress) As Boolean

        Try
            If addr_ Is Nothing Then Throw New ArgumentNullException("addr_", "IP address is null or empty.")
            If mask_ Is Nothing Then Throw New ArgumentNullException("mask_", "Subnet mask is null or empty.")
            If gat_ Is Nothing Then Throw New ArgumentNullException("gat_", "Default gateway is null or empty.")

            Dim arrAddr As Byte() = addr_.GetAddressBytes
            Dim arrMask As Byte() = mask_.GetAddressBytes
            Dim arrGate As Byte() = gat_.GetAddressBytes
            Dim booStatus As Boolean

            ' Checks the first four octets of each address.
            For indexB As Byte = 0 To 3
                ' In each octet the gateway and the address must match under the mask. For
                ' example, with mask octet 255, gateway octet 1 differs from address octet 10, so
                ' the result is False. With mask octet 0 both sides give 0.
                If (arrGate(indexB) And arrMask(indexB)) <> (arrAddr(indexB) And arrMask(indexB)) Then
                    Return False
                Else
                    ' This test is for lazy people and people who don't get the 8 bit notation
                    booStatus = False
                    ' Accepts a mask octet only if it equals 256 minus a power of two from 2^0 to
                    ' 2^8, that is 255, 254, 252, 248, 240, 224, 192, 128 or 0. An octet of 200
                    ' matches none and fails. Each octet is tested on its own.
                    For indexBit As Byte = 0 To 8
                        If 2 ^ 8 - 2 ^ indexBit = arrMask(indexB) Then
                            booStatus = True
                        End If
                    Next
                    If booStatus = False Then Return False
                End If
            Next

            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            Return False
        End Try

    End Function

    Private Sub CboRS485AddressHTR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboRS485AddressHTR.SelectedIndexChanged
        Dim btECAddress As Byte = 0

        Try
            ' Skipped while SetRS485Settings is filling the combos. An item that does not parse as
            ' a Byte is ignored.
            If booInitRS = True OrElse ObjHTR Is Nothing OrElse Byte.TryParse(CboRS485AddressHTR.SelectedItem.ToString, btECAddress) = False Then Exit Sub
            ObjHTR.MBAddress = btECAddress

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub CboRS485BaudRateHTR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboRS485BaudRateHTR.SelectedIndexChanged
        Dim enmBaudrate As CommGeneric.BaudRate = 0

        Try
            ' The combo text gets a "B" prefix to form the enum member name. For example, an item
            ' of 9600 is parsed as "B9600". Text that matches no member leaves the setting
            ' unchanged.
            If booInitRS = True OrElse ObjHTR Is Nothing OrElse [Enum].TryParse("B" & Me.CboRS485BaudRateHTR.SelectedItem.ToString(), enmBaudrate) = False Then Exit Sub
            ObjHTR.RSBaudrate = enmBaudrate

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub CboRS485ParityHTR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboRS485ParityHTR.SelectedIndexChanged
        Dim enmParity As CommGeneric.Parity = 0

        Try
            ' The displayed parity text is upper-cased to match the enum member names before
            ' parsing.
            If booInitRS = True OrElse ObjHTR Is Nothing OrElse [Enum].TryParse(Me.CboRS485ParityHTR.SelectedItem.ToString().ToUpper, enmParity) = False Then Exit Sub
            ObjHTR.RSParity = enmParity

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub CboRS485StopBitsHTR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboRS485StopBitsHTR.SelectedIndexChanged
        Dim enmStopBit As CommGeneric.StopBits = 0

        Try
            ' Uses the same "B" prefix as the baud rate, so an item of 1 is parsed as "B1".
            If booInitRS = True OrElse ObjHTR Is Nothing OrElse [Enum].TryParse("B" & Me.CboRS485StopBitsHTR.SelectedItem.ToString(), enmStopBit) = False Then Exit Sub
            ObjHTR.RSStopBit = enmStopBit

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub TxtHTRName_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtHTRName.KeyUp

        ' The name is sent only on Enter. Other keys only edit the text box.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        UpdateHTRName()
    End Sub

#End Region

#Region "Network"

    ''' <summary>
    ''' Clearing the block count stops TimerTick progress reporting. Clearing the type makes a later
    ''' stray done event be ignored.
    ''' </summary>
    Protected Sub EndUpdateFW()

        Try
            Me.nbBlocksUpdateFW = 0
            Me.enmTypeUpdateFW = FireFly.BlockType.NONE

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Protected Sub NotifyEndUpdateDone()

        Dim strInfo As String = String.Empty

        If ObjHTR Is Nothing Then Exit Sub

        ' A done event with no recorded update type, for example after CloseHTR, exits here
        ' without touching state or showing anything.
        Select Case enmTypeUpdateFW
            Case FireFly.BlockType.FW_MAIN
                strInfo = Texts.CMP_CHTR_MSG_UPDATE_FW_MAIN_DONE
                If booPreserveDB = True Then strInfo &= " Database has been restored."

            Case FireFly.BlockType.FW_PDD
                strInfo = Texts.CMP_CHTR_MSG_UPDATE_FW_PDD_DONE

            Case Else
                Exit Sub

        End Select

        EndUpdateFW()

        SetCommStatus(String.Format(Texts.CMP_ISAW_FMT_STS_READY, ObjHTR.ProductString, ObjHTR.SNMain10Chars), My.Settings.FormForeColor, My.Resources.Info16, 255, StatusType.INFO)
        MessageBox.Show(strInfo, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Come back to home page
        ComeBackHome()


    End Sub

    ''' <summary>
    ''' Unlike NotifyEndUpdateDone, this does not exit when no type is recorded. strInfo then stays
    ''' empty while the state is still cleared and the message is still shown.
    ''' </summary>
    Protected Sub NotifyEndUpdateFail()
        Dim strInfo As String = String.Empty

        Select Case enmTypeUpdateFW
            Case FireFly.BlockType.FW_MAIN
                strInfo = Texts.CMP_CHTR_MSG_UPDATE_FW_MAIN_FAIL

            Case FireFly.BlockType.FW_PDD
                strInfo = Texts.CMP_CHTR_MSG_UPDATE_FW_PDD_FAIL

        End Select

        EndUpdateFW()

        SetCommStatus(strInfo, My.Settings.ErrorCol, My.Resources.Error16, 255, StatusType.INFO)
        MessageBox.Show(strInfo, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

#End Region

#Region "HTR 02 reading"

    ''' <summary>
    ''' Get the current date and time of the device.
    ''' </summary>
    Protected Sub GetUTCDateTime()
        Try
            If Me.ObjHTR Is Nothing Then Exit Sub
            ' Only sends the request. The answer is handled in ObjHTR_EvtDateReceived.
            Me.ObjHTR.GetDate()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Get the current SD card statistics.
    ''' </summary>
    Protected Sub GetSDCardStatistics()
        Try
            If IsNothing(HTR) = True Then Exit Sub
            ' The answer arrives through ObjHTR_EvtGetSDCardParams.
            ObjHTR.GetSDCardParams()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Get the current battery statistics.
    ''' </summary>
    Protected Sub GetBatteryStatistics()
        Try
            If IsNothing(HTR) = True Then Exit Sub
            ' The answer arrives through ObjHTR_EvtBatteryLevelReceived.
            ObjHTR.GetBatteryLevel()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ask the device the current temperature unit in use
    ''' </summary>
    Protected Sub GetTempUnit()
        Try
            ' Has no null guard. A missing ObjHTR raises an exception that the catch reports. The
            ' answer arrives through ObjHTR_EvtGetTempUnit.
            ObjHTR.GetTempUnit()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Display PDD update link if device has PDD.
    ''' </summary>
    Protected Sub ShowPPDUpdate()
        Try
            ' Without a device the PDD link is hidden as well as disabled.
            Dim booIsPddEnabled As Boolean = (ObjHTR IsNot Nothing AndAlso ObjHTR.PDDStatusEnm <> PDDState.NONE)

            LklUpdatePDDFW.Visible = booIsPddEnabled
            LklUpdatePDDFW.Enabled = booIsPddEnabled

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "Object methods"


    ''' <summary>
    ''' Writes the firmware update progress for this type of reader.
    ''' </summary>
    Public Overrides Sub TimerTick()
        ' Reports progress only while an update started by LklUpdateFirmware_Click is running,
        ' meaning nbBlocksUpdateFW is non-zero.
        If Me.ObjHTR Is Nothing OrElse Me.nbBlocksUpdateFW = 0 Then Exit Sub

        Try

            Select Case Me.enmTypeUpdateFW
                Case FireFly.BlockType.FW_MAIN
                    ' Here the device's BlockSendingProgress is passed where the other
                    ' SetCommStatus calls pass 255.
                    SetCommStatus(String.Format(Texts.CMP_CHTR_MSG_UPDATING_FW, Texts.CMP_CHTR_FW_TYPE_MAIN), My.Settings.WarnCol, My.Resources.Firmware16, ObjHTR.BlockSendingProgress, StatusType.INFO)

                Case FireFly.BlockType.FW_PDD
                    SetCommStatus(String.Format(Texts.CMP_CHTR_MSG_UPDATING_FW, Texts.CMP_CHTR_FW_TYPE_PDD), My.Settings.WarnCol, My.Resources.Firmware16, ObjHTR.BlockSendingProgress, StatusType.INFO)

            End Select

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

#End Region

#Region "Info widgets"

    ''' <summary>
    ''' Initializes all texts in this control.
    ''' </summary>
    Protected Friend Overrides Sub InitTexts()
        Try

            ' Each statistics label is replaced only while it still contains "...", so values
            ' already received from the device are not overwritten by the default text.
            If Me.LblHTRProductAndSN.Text.Contains("...") = True Then Me.LblHTRProductAndSN.Text = Texts.CMP_CHTR_LBLHTRPPRODUCTANDSN
            If Me.LblSDCardStatistics.Text.Contains("...") = True Then Me.LblSDCardStatistics.Text = Texts.CMP_CHTR_LBLSDCARDSTAT
            If Me.LblBatteryStatistics.Text.Contains("...") = True Then Me.LblBatteryStatistics.Text = Texts.CMP_CHTR_LBLBATTERYSTAT
            Me.BtnSettingsHTR.Text = Texts.CMP_CHTR_BTNSETTINGS

            Me.LblHTRName.Text = Texts.CMP_CHTR_LBLHTRNAME
            Me.LblTempUnit.Text = Texts.CMP_CHTR_LBLTEMPUNIT
            Me.LblCurDateTime.Text = Texts.CMP_CHTR_LBLCURDATETIME
            Me.LblDateTimeToSet.Text = Texts.CMP_CHTR_LBLDATETIMETOSET

            Me.LklUploadDB.Text = Texts.CMP_CHTR_LKLUPLOADDB
            Me.LklDownloadDB.Text = Texts.CMP_CHTR_LKLDOWNLOADDB
            Me.LklUpdateMainFW.Text = Texts.CMP_CHTR_LKLUPDATEMAINFW
            Me.LklUpdatePDDFW.Text = Texts.CMP_CHTR_LKLUPDATEPDDFW
            Me.LklReset.Text = Texts.CMP_CHTR_LKLRESET
            Me.LklEraseDB.Text = Texts.CMP_CHTR_LKLERASEDB

            Me.BtnSettingsRS485HTR.Text = Texts.CMP_CHTR_BTNSETTINGSRS485
            Me.LblRS485Address.Text = Texts.CMP_CHTR_LBLRS485ADDRESS
            Me.LblRS485BaudRate.Text = Texts.CMP_CHTR_LBLRS485BAUDRATE
            Me.LblRS485Parity.Text = Texts.CMP_CHTR_LBLRS485PARITY
            Me.LblRS485StopBits.Text = Texts.CMP_CHTR_LBLRS485STOPBITS

            Me.BtnEthernetHTR.Text = Texts.CMP_CHTR_BTNETHERNET
            Me.LblIPAddress.Text = Texts.CMP_CHTR_LBLIPADDRESS
            Me.LblSubnetMask.Text = Texts.CMP_CHTR_LBLSUBNETMASK
            Me.LblDefaultGateway.Text = Texts.CMP_CHTR_LBLDEFAULTGATEWAY
            Me.LklApplyEthernet.Text = Texts.CMP_CHTR_LKLAPPLYETHERNET
            Me.LklDefaultEthernetSettings.Text = Texts.CMP_CHTR_LKLDEFAULTETHERNETSETTINGS

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try


    End Sub

#End Region

#Region "Graphics management"

    ''' <summary>
    ''' Make all the changes to the GUI once the reader is plugged.
    ''' </summary>
    Protected Overrides Sub GraphicLoadSAW()
        ' Order matters here. The Set calls copy values already held by HTR, and the Get calls
        ' send requests whose replies update the page later through events. DisplayTempUnit shows
        ' the currently held unit until ObjHTR_EvtGetTempUnit refreshes it.
        MyBase.GraphicLoadSAW()

        Try
            SetProduct()
            SetFW()
            SetImage()
            SetName()
            SetRS485Settings()
            SetIPSettings()
            GetUTCDateTime()
            GetSDCardStatistics()
            GetBatteryStatistics()
            DisplayTempUnit()
            ShowPPDUpdate()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try


    End Sub

    Protected Friend Overrides Sub CloseHTR()
        ' Clearing the update type after closing makes NotifyEndUpdateDone ignore a completion
        ' event for the closed device.
        MyBase.CloseHTR()

        enmTypeUpdateFW = FireFly.BlockType.NONE
    End Sub

    ''' <summary>
    ''' Overrides the base member with an empty body. The unit is shown through DisplayTempUnit
    ''' instead.
    ''' </summary>
    Protected Friend Overrides Sub UpdateTempUnit()
        'Nothing to do here
    End Sub

#End Region

#Region "Object properties"


    ''' <summary>
    ''' Message displayed while waiting to load the page.
    ''' </summary>
    ''' <value>A string</value>
    ''' <returns>A string</returns>
    <System.ComponentModel.Description("Message displayed while waiting to load the page."),
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Protected Overrides ReadOnly Property StatusWait As String
        Get
            Return Texts.CMP_CHTR_MSG_WAIT_LOADING
        End Get
    End Property

    ''' <summary>
    ''' Ethernet IPAddress
    ''' </summary>
    Public Property IPAddress As String Implements IEthernetSettings.IPAddress
        Get
            ' The getter returns the text box content without validating it, and returns an empty
            ' string if reading it throws.
            Try
                Return Me.TxtIPAddressHTR.Text
            Catch ex As Exception
                ' Nothing to do here, we will simply send emptystring back
            End Try
            Return String.Empty
        End Get
        Set(value As String)
            Try
                Me.TxtIPAddressHTR.Text = value
            Catch ex As Exception
                ' Nothing to do here
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Getter and setter map directly to the subnet mask text box. Exceptions are swallowed, and
    ''' the getter then returns an empty string.
    ''' </summary>
    Public Property IPNetworkMask As String Implements IEthernetSettings.IPNetworkMask
        Get
            Try
                Return Me.TxtIPSubnetMaskHTR.Text
            Catch ex As Exception
                ' Nothing to do here, we will simply send emptystring back
            End Try
            Return String.Empty
        End Get
        Set(value As String)
            Try
                Me.TxtIPSubnetMaskHTR.Text = value
            Catch ex As Exception
                ' Nothing to do here
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Getter and setter map directly to the default gateway text box. Exceptions are swallowed,
    ''' and the getter then returns an empty string.
    ''' </summary>
    Public Property IPGateway As String Implements IEthernetSettings.IPGateway
        Get
            Try
                Return Me.TxtIPDefaultGatewayHTR.Text
            Catch ex As Exception
                ' Nothing to do here, we will simply send emptystring back
            End Try
            Return String.Empty
        End Get
        Set(value As String)
            Try
                Me.TxtIPDefaultGatewayHTR.Text = value
            Catch ex As Exception
                ' Nothing to do here
            End Try
        End Set
    End Property

#End Region

#Region "Private   method"
    ''' <summary>
    ''' Local copy of the device clock, seeded from the device or from the picker and advanced one
    ''' second per TmrClock tick.
    ''' </summary>
    Private curDateTime As DateTime
    Private Sub LklDefaultEthernetSettings_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LklDefaultEthernetSettings.LinkClicked
        Try
            ' we setup the current item to the default IP
            If ObjHTR Is Nothing Then Exit Sub

            ' Only fills the text boxes with the device defaults and a fixed mask. Nothing reaches
            ' the device until Apply is clicked.
            Me.TxtIPAddressHTR.Text = ObjHTR.DefaultIP
            Me.TxtIPDefaultGatewayHTR.Text = ObjHTR.DefaultGateway
            Me.TxtIPSubnetMaskHTR.Text = "255.255.0.0"
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fires both on user edits and when ObjHTR_EvtDateReceived assigns the picker. Either way, the
    ''' value is sent to the device and copied into the local clock.
    ''' </summary>
    Private Sub HTRDateTime_ValueChanged(sender As Object, e As EventArgs) Handles DateTimeToSet.ValueChanged
        If ObjHTR Is Nothing Then Exit Sub
        ObjHTR.SetDate(DateTimeToSet.Value)
        ObjHTR.UTCDateTime = DateTimeToSet.Value
        curDateTime = ObjHTR.UTCDateTime
    End Sub

    Private Sub TmrClock_Tick(sender As Object, e As EventArgs) Handles TmrClock.Tick
        If ObjHTR Is Nothing Then Exit Sub
        ' The displayed time is kept locally by adding a second per tick, not by reading the
        ' device again.
        curDateTime = curDateTime.AddSeconds(1)
        LblCurDateTimeValue.Text = curDateTime.ToString("MM'/'dd'/'yy HH':'mm':'ss")
    End Sub

#End Region

End Class

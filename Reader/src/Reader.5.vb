' Drives transceiver settings through CommFirefly using paired asynchronous requests. Each starter
' usually checks that CommFirefly exists, often stages the wanted value in a ...ToSet field, and
' passes a done callback and a fail callback. Done callbacks read the reply with
' FireFlyTools.GetResultRead, copy its values into Reader fields or DtsGUI tables, and raise the
' matching On... event; fail callbacks usually clear or revert the staged value. Some flows chain
' requests: the PDD configuration load runs config, then mains frequency, then filter, while SD
' card parameters fire three requests at once. Database upload and PDD configuration saving first
' go through ActionToDoInMode with AlgoMode.SuperDebug and continue from a StatusBoolEvt handler.
Imports System.IO
Imports System.Web.Script.Serialization
Imports Core
Imports SAWSensor
Imports CommGeneric
Imports CommFireFly
Imports DB_GUI_SWG
Imports System.ComponentModel

Partial Public Class Reader
    Implements ITransceiver

#Region "Variables"

#End Region 'Variables

#Region "Properties"

#End Region 'Properties

#Region "Events"


#End Region 'Events

#Region "Functions&Subs"

#Region "Transceiver params"

    ''' <summary>
    ''' Copies the phase offset from the device reply onto the SAW sensor currently being scanned;
    ''' when no sensor is current, the reply is read and then dropped.
    ''' </summary>
    Protected Sub CallbackDoneGetPhaseForce(ByVal sender As Object,
                                            ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            Dim saw As SAWSensor.SAWSensor = CurrentSAWScanned
            If saw IsNot Nothing Then saw.PhaseOffset = msg.PhaseOffset
        Catch ex As Exception
            ' Reply parsing or assignment errors are passed to ErrorManager instead of leaving the
            ' callback; the same pattern is used by the other done callbacks here.
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A failed request leaves the sensor's PhaseOffset as it was.
    ''' </summary>
    Protected Sub CallbackFailGetPhaseForce(ByVal sender As Object,
                                            ByVal e As EventArgs)
    End Sub


#End Region 'Transceiver params


#End Region 'Functions&Subs

#Region "TransceiverFirefly2017"

#Region "Functions&Subs"

#Region "JSON"

#End Region 'JSON

#Region "TransceiverParams"


#End Region 'TransceiverParams


#Region "Power params"

    ''' <summary>
    ''' Only sends the request; the value arrives later in CallbackDoneGetPowerTX, and
    ''' OnEvtTXPowerChanged is raised whether the request succeeds or fails.
    ''' </summary>
    Public Sub GetPowerTX()
        If CommFirefly Is Nothing Then Exit Sub
        CommFirefly.GetPowerTX(AddressOf CallbackDoneGetPowerTX,
                                  AddressOf CallbackFailGetPowerTX)
    End Sub

    Protected Sub CallbackDoneGetPowerTX(ByVal sender As Object,
                                              ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            sngPowerTX = msg.TXPower
            ' Calls the fail callback so that both outcomes raise OnEvtTXPowerChanged through one
            ' path; on success, sngPowerTX already holds the new reading.
            CallbackFailGetPowerTX(sender, e)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackFailGetPowerTX(ByVal sender As Object,
                                              ByVal e As EventArgs)
        Me.OnEvtTXPowerChanged(e)
    End Sub

    ''' <summary>
    ''' Sends sngPowerTXToSet, which the caller fills before calling; it stays the pending value
    ''' until one of the two callbacks settles it.
    ''' </summary>
    Protected Sub SetPowerTX()
        If CommFirefly Is Nothing Then Exit Sub
        CommFirefly.SetPowerTX(sngPowerTXToSet,
                                  AddressOf CallbackDoneSetPowerTX,
                                  AddressOf CallbackFailSetPowerTX)
    End Sub

    Protected Sub CallbackDoneSetPowerTX(ByVal sender As Object,
                                              ByVal e As EventArgs)
        ' The device acknowledged the change, so the pending value becomes the current one before
        ' the shared cleanup in the fail callback runs.
        sngPowerTX = sngPowerTXToSet
        CallbackFailSetPowerTX(sender, e)
    End Sub

    Protected Sub CallbackFailSetPowerTX(ByVal sender As Object,
                                              ByVal e As EventArgs)
        ' NaN marks that no power change is pending; both the success and failure paths end here,
        ' and then the change event is raised.
        sngPowerTXToSet = Single.NaN
        Me.OnEvtTXPowerChanged(e)
    End Sub

#End Region 'Power params


#Region "SDCardParams"
    ''' <summary>
    ''' ReInit runs before the three requests go out, so the replies from this round fill a freshly
    ''' reinitialised objSDCard.
    ''' </summary>
    Public Sub GetSDCardParams()
        Try
            objSDCard.ReInit()
            ' The status, total size and free size requests are issued back to back without
            ' waiting for each other's reply; each done callback fills one part.
            With Me.CommFirefly
                .GetSDStatus(AddressOf CallbackDoneGetSDCardStatus,
                             AddressOf CallbackFailGetSDCardParam)
                .GetSDTotalSize(AddressOf CallbackDoneGetSDCardTotalSize,
                                AddressOf CallbackFailGetSDCardParam)
                .GetSDFreeSize(AddressOf CallbackDoneGetSDCardFreeSize,
                               AddressOf CallbackFailGetSDCardParam)
            End With
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneGetSDCardStatus(ByVal sender As Object,
                                              ByVal e As EventArgs)

        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            objSDCard.Status = msg.StatusEnm
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneGetSDCardTotalSize(ByVal sender As Object,
                                                 ByVal e As EventArgs)

        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            SDCardTotal = msg.TotalSize
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneGetSDCardFreeSize(ByVal sender As Object,
                                                ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            SDCardFree = msg.FreeSize
            ' Only this callback can raise OnEvtGetSDCardParams, and only if objSDCard reports
            ' Complete at that moment; the status and total-size callbacks never raise it.
            If Me.objSDCard.Complete Then
                Me.OnEvtGetSDCardParams(e)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A failure of any of the three requests lands here and does nothing, so no completion event
    ''' follows from a failed part.
    ''' </summary>
    Protected Sub CallbackFailGetSDCardParam(ByVal sender As Object,
                                             ByVal e As EventArgs)
    End Sub

#End Region 'SDCardParams

#Region "RS Params"

    ''' <summary>
    ''' Sends the baud rate, parity and stop bits held in rsToSet; the caller fills rsToSet first,
    ''' and it stays pending until a callback clears it.
    ''' </summary>
    Public Sub SetRSSettings()
        Try
            If CommFirefly Is Nothing Then Exit Sub

            Me.CommFirefly.SetRSSettings(rsToSet.baudRate,
                                         rsToSet.parity,
                                         rsToSet.stopBits,
                                         AddressOf CallbackDoneSetRSSettingsOptime,
                                         AddressOf CallbackFailSetRSSettings)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneSetRSSettingsOptime(ByVal sender As Object,
                                             ByVal e As EventArgs)
        ' Commits the pending RS settings as current, empties the pending slot, then announces the
        ' change; this variant raises OnEvtKO instead of calling Reset.
        setRS = rsToSet
        rsToSet = Nothing

        OnEvtRSSettingsChanged(e)
        Me.OnEvtKO(e)
    End Sub

    ''' <summary>
    ''' Commits the settings in the same way as the Optime variant, but finishes by calling Reset,
    ''' whose done callback raises OnEvtKO.
    ''' </summary>
    Protected Sub CallbackDoneSetRSSettings(ByVal sender As Object,
                                         ByVal e As EventArgs)
        setRS = rsToSet
        rsToSet = Nothing

        OnEvtRSSettingsChanged(e)

        'Firmware 5.01
        Reset()
    End Sub

    Protected Sub CallbackFailSetRSSettings(ByVal sender As Object,
                                         ByVal e As EventArgs)
        ' Drops the pending settings; setRS keeps the last confirmed values and no event is
        ' raised.
        rsToSet = Nothing
    End Sub

    Protected Sub CallbackDoneGetBaudrate(ByVal sender As Object,
                                                      ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            ' Stores the enum in setRS and writes its name, not its numeric value, to
            ' dtrHTR.ModbusNetworkBaudrate.
            setRS.baudRate = msg.BaudrateEnm
            dtrHTR.ModbusNetworkBaudrate = setRS.baudRate.ToString
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneGetParity(ByVal sender As Object,
                                                       ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            ' Parity follows the same pattern; stop bits in the next callback are stored only in
            ' setRS, with nothing written to dtrHTR.
            setRS.parity = msg.ParityEnm
            dtrHTR.ModbusNetworkParity = setRS.parity.ToString
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneGetStopBit(ByVal sender As Object,
                                                        ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            setRS.stopBits = msg.StopBitEnm
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

#End Region 'RS Params

#Region "Address RS"
    ''' <summary>
    ''' The address is staged in intModbusAddressToSet so the done callback applies exactly the
    ''' value that was sent.
    ''' </summary>
    Public Sub SetModbusAddress(ByVal mbAddr_ As Byte)
        If CommFirefly Is Nothing Then Exit Sub
        intModbusAddressToSet = mbAddr_
        Me.CommFirefly.SetModbusAddress(intModbusAddressToSet,
                                        AddressOf CallbackDoneSetModbusAddress, AddressOf CallbackFailSetModbusAddress)
    End Sub

    Protected Sub CallbackDoneSetModbusAddress(ByVal sender As Object,
                                               ByVal e As EventArgs)
        Me.ModbusNetworkAddress = intModbusAddressToSet
        ' Assigning Nothing to the numeric field sets it to 0 once the confirmed address has been
        ' copied into ModbusNetworkAddress.
        intModbusAddressToSet = Nothing

        Me.OnEvtRSSettingsChanged(e)

        'Firmware 5.01
        Reset()
    End Sub

    Protected Sub CallbackFailSetModbusAddress(ByVal sender As Object,
                                               ByVal e As EventArgs)
        ' On failure the staged address becomes 0, ModbusNetworkAddress is unchanged and no Reset
        ' is issued.
        intModbusAddressToSet = Nothing
    End Sub

#End Region 'Address RS

#Region "Ethernet"

    ''' <summary>
    ''' Starts the read; CallbackDoneGetEthernetSettings copies the reply into this Reader, and no
    ''' event is raised for it.
    ''' </summary>
    Public Sub GetEthernetSettings()
        If CommFirefly Is Nothing Then Exit Sub
        Me.CommFirefly.GetEthernetSettings(AddressOf CallbackDoneGetEthernetSettings,
                                           AddressOf CallbackFailGetEthernetSettings)
    End Sub

    Protected Sub CallbackDoneGetEthernetSettings(ByVal sender As Object,
                                               ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)

            'msg.Ethernet -> model GUI
            Tools.CloneEthernetSettings(msg.Ethernet,
                                        Me)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackFailGetEthernetSettings(ByVal sender As Object,
                                     ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Structure overload: the value is staged in ethToSetStc and sent as three strings (address,
    ''' mask and gateway), each produced with ToString.
    ''' </summary>
    Public Sub SetEthernetSettings(ByVal eth_ As TransceiverEthernetSettings)
        If CommFirefly Is Nothing Then Exit Sub
        Try
            Me.ethToSetStc = eth_
            Me.CommFirefly.SetEthernetSettings(ethToSetStc.IPv4Address.ToString,
                                               ethToSetStc.subnetMask.ToString,
                                               ethToSetStc.defaultGateway.ToString,
                                               AddressOf CallbackDoneSetEthernetSettingsStc,
                                               AddressOf CallbackFailSetEthernetSettings)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Interface overload: the object itself is staged in ethToSetObj and passed whole, and its
    ''' done callback differs from the structure path.
    ''' </summary>
    Public Sub SetEthernetSettings(ByVal eth_ As IEthernetSettings)
        If CommFirefly Is Nothing Then Exit Sub
        Try
            Me.ethToSetObj = eth_
            Me.CommFirefly.SetEthernetSettings(ethToSetObj,
                                               AddressOf CallbackDoneSetEthernetSettingsObj,
                                               AddressOf CallbackFailSetEthernetSettings)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneSetEthernetSettingsStc(ByVal sender As Object,
                                                     ByVal e As EventArgs)
        ' Only assigns EthernetSettings; unlike the object path, it raises neither
        ' OnEvtIPSettingsChanged nor OnEvtKO.
        Me.EthernetSettings = ethToSetStc

    End Sub

    Protected Sub CallbackDoneSetEthernetSettingsObj(ByVal sender As Object,
                                                     ByVal e As EventArgs)
        ' Copies the confirmed object's values into this Reader, then announces the IP change and
        ' raises OnEvtKO.
        Tools.CloneEthernetSettings(ethToSetObj,
                                    Me)
        OnEvtIPSettingsChanged(e)
        Me.OnEvtKO(e)

    End Sub

    Protected Sub CallbackFailSetEthernetSettings(ByVal sender As Object,
                                     ByVal e As EventArgs)
        ' Both overloads share this callback; it sets ethToSetStc to Nothing, while ethToSetObj
        ' keeps the object last sent.
        ethToSetStc = Nothing
    End Sub
#End Region 'Ethernet

#Region "Reset"
    ''' <summary>
    ''' The done callback raises OnEvtKO and failure is silent; both the RS settings and Modbus
    ''' address done callbacks call this after committing.
    ''' </summary>
    Public Sub Reset()
        If CommFirefly Is Nothing Then Exit Sub
        CommFirefly.Reset(AddressOf CallbackDoneReset,
                          AddressOf CallbackFailReset)
    End Sub

    Protected Sub CallbackDoneReset(ByVal sender As Object,
                                    ByVal e As EventArgs)
        Me.OnEvtKO(e)
    End Sub

    Protected Sub CallbackFailReset(ByVal sender As Object,
                                    ByVal e As EventArgs)
    End Sub
#End Region 'Reset

#Region "DataBase"
    ''' <summary>
    ''' Asks the device to erase its database; local rows for this HTR are purged only after the
    ''' device confirms.
    ''' </summary>
    Public Sub EraseDB()
        If CommFirefly Is Nothing Then Exit Sub
        CommFirefly.EraseDB(AddressOf CallbackDoneEraseDB,
                            AddressOf CallbackFailEraseDB)
    End Sub
    Protected Sub CallbackDoneEraseDB(ByVal sender As Object,
                                      ByVal e As EventArgs)
        Try
            ' Purges local rows keyed by SNMain; an error here is logged, and OnEvtKO is still
            ' raised below.
            DSController.DtsGUI.PurgeHTR(Me.SNMain)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

        Me.OnEvtKO(e)
    End Sub

    Protected Sub CallbackFailEraseDB(ByVal sender As Object,
                                      ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Runs as the StatusBoolEvt handler after ActionToDoInMode has tried the mode change; if
    ''' e.Status is False or the file is missing, the upload is skipped and no event is raised.
    ''' </summary>
    Public Sub UploadDbAfterModeChange(sender As Object, e As StatusBoolEvtArgs)
        Try
            If e.Status AndAlso File.Exists(strDbFileForUpload) Then
                If CommFirefly Is Nothing Then Exit Sub
                CommFirefly.UploadDB(strDbFileForUpload,
                                     AddressOf CallbackDoneUploadDB,
                                     AddressOf CallbackFailUploadDB)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Firefly2017 API for donwloading a DB file from Universe.
    ''' Firefly will enter in HybridMode to let the GUI download
    ''' the DB file.
    ''' DB can be downloaded only every hour.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UploadDB(dbFile_ As String)
        ' The path is kept in a field because the upload starts later from
        ' UploadDbAfterModeChange, whose signature carries no file argument.
        strDbFileForUpload = dbFile_
        ActionToDoInMode(New StatusBoolEvt(AddressOf UploadDbAfterModeChange),
                         AlgoMode.SuperDebug)
    End Sub

    Protected Sub CallbackDoneUploadDB(ByVal sender As Object,
                                       ByVal e As EventArgs)
        Me.OnEvtDbUploadDone(e)
    End Sub

    Protected Sub CallbackFailUploadDB(ByVal sender As Object,
                                       ByVal e As EventArgs)
        OnEvtDbUploadFail(e)
    End Sub

    ''' <summary>
    ''' Firefly2017 API to upload SAW Configuration and Diagnostic
    ''' Data.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DownloadDB(dbFile_ As String)
        ' Unlike UploadDB, this sends the request at once without a mode change; done and fail
        ' raise OnEvtDbDownloadDone and OnEvtDbDownloadFail.
        If CommFirefly Is Nothing Then Exit Sub
        CommFirefly.DownloadDB(dbFile_,
                               AddressOf CallbackDoneDownloadDB,
                               AddressOf CallbackFailDownloadDB)
    End Sub

    Protected Sub CallbackDoneDownloadDB(ByVal sender As Object,
                                         ByVal e As EventArgs)
        Me.OnEvtDbDownloadDone(e)
    End Sub

    Protected Sub CallbackFailDownloadDB(ByVal sender As Object,
                                         ByVal e As EventArgs)
        OnEvtDbDownloadFail(e)
    End Sub

#End Region 'DataBase

#Region "PDD Probe"

    ''' <summary>
    ''' First step of a chained load: the local PDD config is purged and then requested; each done
    ''' callback starts the next request, and any failure goes to CallbackFailGetPDDConfig, which
    ''' still raises OnEvtPDDConfigLoaded.
    ''' </summary>
    Public Sub BeginLoadPDDConfig()
        Try
            DSController.DtsGUI.PurgeConfigPDD()

            CommFirefly.GetPDDConfig(AddressOf CallbackDoneGetPDDConfig,
                                    AddressOf CallbackFailGetPDDConfig)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneGetPDDConfig(ByVal sender As Object,
                                           ByVal e As EventArgs)

        ' pdd config loading - readPDD list is loaded
        '===>>>::: PDD_Probe table in Ds_gui_swg created with json data
        Dim frameHTRToGUI As MsgHTRToGUI__ResultREAD = Nothing
        Dim pdd As JSonPDDProbe = Nothing
        Dim row As DS_GUI_SWG.PDD_PROBERow = Nothing

        Try
            frameHTRToGUI = FireFlyTools.GetResultRead(sender)
            ' Each probe in the reply is tagged with this HTR's serial and added to the table, and
            ' the whole set is committed once after the loop.
            For Each pdd In frameHTRToGUI.PDD
                pdd.SN_HTR = Me.SNMain
                pdd.AddToTable()
            Next
            DSController.DtsGUI.CommitConfigPDD()

            ' Second step of the chain; it is reached only if parsing and commit did not throw,
            ' because an exception ends the chain with no loaded event.
            CommFirefly.GetPDDMainFreq(AddressOf CallbackDoneGetPDDFreq,
                                    AddressOf CallbackFailGetPDDConfig)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneGetPDDFreq(ByVal sender As Object,
                                        ByVal e As EventArgs)

        Dim frameHTRToGUI As MsgHTRToGUI__ResultREAD = Nothing

        Try
            frameHTRToGUI = FireFlyTools.GetResultRead(sender)
            ' The HTR copy holds what the device reported and the GUI copy is the editable value;
            ' both start equal, and TransmitPDDFreq's callbacks reconcile them later.
            sngPDDFreqHTR = frameHTRToGUI.MainsFreq
            sngPDDFreqGUI = sngPDDFreqHTR

            CommFirefly.GetPDDFilter(AddressOf CallbackDoneGetPDDFilter,
                                    AddressOf CallbackFailGetPDDConfig)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneGetPDDFilter(ByVal sender As Object,
                                        ByVal e As EventArgs)

        Try
            Dim frameHTRToGUI As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            ' The filter flag uses the same HTR and GUI pair; this last step of the chain raises
            ' OnEvtPDDConfigLoaded.
            booPDDFilterEnabledHTR = frameHTRToGUI.FilterEnabled
            booPDDFilterEnabledGUI = booPDDFilterEnabledHTR

            Me.OnEvtPDDConfigLoaded(e)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackFailGetPDDConfig(ByVal sender As Object,
                                           ByVal e As EventArgs)
        'Also if configuration not available it returns the configuration!!!
        Me.OnEvtPDDConfigLoaded(e)
    End Sub

    Public Sub RestorePDD()
        'Restore configPDD TAblle from PDD_Probe Db table
        DSController.DtsGUI.RestoreConfigPDD()
    End Sub

    ''' <summary>
    ''' Saving runs only through ActionToDoInMode with AlgoMode.SuperDebug, which calls
    ''' SavePDDConfig as its StatusBoolEvt handler.
    ''' </summary>
    Public Sub BeginSavePDDConfig()
        Me.ActionToDoInMode(New StatusBoolEvt(AddressOf SavePDDConfig),
                            AlgoMode.SuperDebug)
    End Sub

    Protected Sub SavePDDConfig(ByVal sender As Object,
                                ByVal e As StatusBoolEvtArgs)

        'Take the values in the table PDD_PROBE of the memory part only 
        'with Edit state != -1 
        'and build the message with out table list
        '   PDD table id must be the same - 
        '   PDD table index is unique for the PDD_PROBE table
        Dim _pdd As JSonPDDProbe
        Dim _PDDList As New List(Of JSonPDDProbe)
        Dim row As DS_GUI_SWG.PDD_PROBERow = Nothing
        Try
            For Each row In DSController.DtsGUI.PDD_PROBE.Rows
                _pdd = row.BindObject
                ' An alarm with a duration of zero or less is sent with duration 0 and disabled;
                ' for example, Dur -5 becomes Dur 0 with Enabled False. A positive duration is
                ' sent unchanged.
                If _pdd.AlarmRatio.Dur <= 0 Then
                    _pdd.AlarmRatio.Dur = 0
                    _pdd.AlarmRatio.Enabled = False
                End If
                If _pdd.AlarmEPPC.Dur <= 0 Then
                    _pdd.AlarmEPPC.Dur = 0
                    _pdd.AlarmEPPC.Enabled = False
                End If
                _PDDList.Add(_pdd)
            Next

            CommFirefly.SetPDDConfig(_PDDList,
                                     AddressOf CallbackDoneSavePDDConfig,
                                     AddressOf CallbackFailSavePDDConfig)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneSavePDDConfig(ByVal sender As Object,
                                            ByVal e As EventArgs)

        Try
            ' The local commit happens only after the device accepts, and then OnEvtPDDConfigSaved
            ' reports True; the fail path reports False without committing.
            DSController.DtsGUI.CommitConfigPDD()
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

        Me.OnEvtPDDConfigSaved(New StatusBoolEvtArgs With {.Status = True})
    End Sub

    Protected Sub CallbackFailSavePDDConfig(ByVal sender As Object,
                                            ByVal e As EventArgs)
        Me.OnEvtPDDConfigSaved(New StatusBoolEvtArgs With {.Status = False})
    End Sub

    ''' <summary>
    ''' Sends the GUI frequency; success copies it into the HTR copy and failure reverts the GUI
    ''' copy to the last HTR value, so after either outcome the two are equal.
    ''' </summary>
    Protected Sub TransmitPDDFreq()
        If CommFirefly Is Nothing Then Exit Sub
        Me.CommFirefly.SetPDDMainFreq(sngPDDFreqGUI,
                                      AddressOf CallbackDoneSetPDDFreq,
                                      AddressOf CallbackFailSetPDDFreq)
    End Sub

    Protected Sub CallbackDoneSetPDDFreq(ByVal sender As Object,
                                         ByVal e As EventArgs)
        Me.sngPDDFreqHTR = Me.sngPDDFreqGUI
    End Sub

    Protected Sub CallbackFailSetPDDFreq(ByVal sender As Object,
                                         ByVal e As EventArgs)
        Me.sngPDDFreqGUI = Me.sngPDDFreqHTR
    End Sub

    ''' <summary>
    ''' Same reconcile pattern for the filter flag: success adopts the GUI value and failure
    ''' restores the device value.
    ''' </summary>
    Protected Sub TransmiPDDFilter()
        If CommFirefly Is Nothing Then Exit Sub
        CommFirefly.SetPDDFilter(Me.booPDDFilterEnabledGUI,
                                 AddressOf CallbackDoneSetPDDFilter,
                                 AddressOf CallbackFailSetPDDFilter)
    End Sub

    Protected Sub CallbackDoneSetPDDFilter(ByVal sender As Object,
                                           ByVal e As EventArgs)
        Me.booPDDFilterEnabledHTR = Me.booPDDFilterEnabledGUI
    End Sub

    Protected Sub CallbackFailSetPDDFilter(ByVal sender As Object,
                                           ByVal e As EventArgs)
        Me.booPDDFilterEnabledGUI = Me.booPDDFilterEnabledHTR

    End Sub

    Public Sub BeginLoadPDDInstall()
        Try
            ' The install table is purged before the request. If the request fails (no PDD
            ' board), the table stays empty and EvtPDDInstallLoaded is raised all the same.
            DSController.DtsGUI.PurgeInstallPDD()

            CommFirefly.GetPDDCommissioning(AddressOf CallbackDoneGetPDDInstall,
                                    AddressOf CallbackFailGetPDDInstall)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        'If success event calls CallbackDoneGetPDDInstall
    End Sub
    ''' <summary>
    ''' Loading of PDD anchoring values from HTR
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub CallbackDoneGetPDDInstall(ByVal sender As Object,
                                           ByVal e As EventArgs)

        Dim msg As MsgHTRToGUI__ResultREAD
        Dim PDDCom As ReadCommissioningPDD

        Try
            msg = FireFlyTools.GetResultRead(sender)

            'load PDD probe to db
            For Each PDDCom In msg.CommissioningPDD
                ' Each commissioning entry is tagged with SNMain before being added, in the same
                ' way as the configuration load.
                PDDCom.SN_HTR = Me.SNMain
                PDDCom.AddToTable()
            Next

            'use values PDD probe from Dts to be bindable
            DSController.DtsGUI.CommitInstallPDD()

            'After loading finished (is it READ of all PDD probe?) set event
            OnEvtPDDInstallLoaded(e)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackFailGetPDDInstall(ByVal sender As Object,
                                           ByVal e As EventArgs)
        'fired by command request
        ' As for the PDD configuration, the pages' load chains go on with an empty table.
        OnEvtPDDInstallLoaded(e)
    End Sub

    ''' <summary>
    ''' When booBas0Ref1 is True, the reference commissioning command is sent for the probe id, and
    ''' when False, the base command; both share callbacks that change no local state.
    ''' </summary>
    Public Sub CommitPDDProbe(idPDD_ As Byte, booBas0Ref1 As Boolean)
        If CommFirefly Is Nothing Then Exit Sub
        Try
            If booBas0Ref1 Then
                CommFirefly.SetPDDCommissioningRef(idPDD_,
                                             AddressOf CallbackDoneCommitPDDProbe,
                                             AddressOf CallbackFailCommitPDDProbe)
            Else
                CommFirefly.SetPDDCommissioningBase(idPDD_,
                                             AddressOf CallbackDoneCommitPDDProbe,
                                             AddressOf CallbackFailCommitPDDProbe)

            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackDoneCommitPDDProbe(ByVal sender As Object,
                                    ByVal e As EventArgs)
        'message to GUI model
        Try

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackFailCommitPDDProbe(ByVal sender As Object,
                                            ByVal e As EventArgs)
        'commission pdd probe - local fail
    End Sub

#End Region 'PDD Probe

#Region "Name"

    ''' <summary>
    ''' Names are sent as exactly 30 characters: longer names are cut and shorter ones are
    ''' right-padded with spaces. For example, "Pump" becomes "Pump" plus 26 spaces, and Nothing or
    ''' an empty string becomes 30 spaces.
    ''' </summary>
    Public Sub SetName(ByVal strName_ As String)
        If CommFirefly Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(strName_) Then strName_ = String.Empty
        If strName_.Length > 30 Then
            Me.strNameToSet = strName_.Substring(0, 30)
        ElseIf strName_.Length < 30 Then
            Me.strNameToSet = strName_.PadRight(30)
        Else
            Me.strNameToSet = strName_
        End If
        Me.CommFirefly.SetName(Me.strNameToSet,
                               AddressOf CallbackDoneSetName,
                               AddressOf CallbackFailSetName)
    End Sub

    Protected Sub CallbackDoneSetName(ByVal sender As Object,
                                      ByVal e As EventArgs)
        ' The padded or cut string, not the caller's original, becomes TransceiverName.
        Me.TransceiverName = Me.strNameToSet
    End Sub

    Protected Sub CallbackFailSetName(ByVal sender As Object,
                                      ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' The reply's BatteryLevel is stored in dblBatteryLevel and OnEvtBatteryLevelReceived is
    ''' raised; a failed request raises nothing.
    ''' </summary>
    Public Sub GetBatteryLevel()
        If CommFirefly Is Nothing Then Exit Sub
        Try
            CommFirefly.GetBatteryLevel(AddressOf CallbackDoneGetBatteryLevel,
                                        AddressOf CallbackFailGetBatteryLevel)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub
    Protected Sub CallbackDoneGetBatteryLevel(ByVal sender As Object,
                                              ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            Me.dblBatteryLevel = msg.BatteryLevel

            Me.OnEvtBatteryLevelReceived(e)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackFailGetBatteryLevel(ByVal sender As Object,
                                              ByVal e As EventArgs)

    End Sub

#End Region 'Name

#Region "CommFirefly Specific"

    ''' <summary>
    ''' The reply's DateTimeUTC is stored in UTCDateTime before OnEvtDateReceived is raised; a
    ''' failed request raises nothing.
    ''' </summary>
    Public Sub GetDate()
        If CommFirefly Is Nothing Then Exit Sub
        CommFirefly.GetDate(AddressOf CallbackDoneGetDate,
                            AddressOf CallbackFailGetDate)
    End Sub

    Protected Sub CallbackDoneGetDate(ByVal sender As Object,
                                      ByVal e As EventArgs)
        Try
            Dim msg As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)
            Me.UTCDateTime = msg.DateTimeUTC
            OnEvtDateReceived(e)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackFailGetDate(ByVal sender As Object,
                             ByVal e As EventArgs)
    End Sub

    Public Sub SetDate(ByVal dte_ As DateTime)
        If CommFirefly Is Nothing Then Exit Sub
        ' In this call the date comes after the two callbacks; both callbacks are empty, so a
        ' successful set changes no local state and raises no event.
        CommFirefly.SetDate(AddressOf CallbackDoneSetDate,
                            AddressOf CallbackFailSetDate, dte_)
    End Sub

    Protected Sub CallbackDoneSetDate(ByVal sender As Object,
                      ByVal e As EventArgs)
    End Sub

    Protected Sub CallbackFailSetDate(ByVal sender As Object,
                             ByVal e As EventArgs)
    End Sub

#End Region 'CommFirefly Specific

#End Region 'Functions&Subs

#End Region 'TransceiverFirefly2017

#Region "TemperatureUnit"

    Public Sub SetTempUnit(enmTempUnit_ As TemperatureUnitManager.TypeTempUnit)
        If CommFirefly Is Nothing Then Return

        ' The unit is staged in enmTempUnitToSet before sending, so the value sent and the staged
        ' value are the same.
        enmTempUnitToSet = enmTempUnit_
        CommFirefly.SetTempUnit(enmTempUnitToSet,
                          AddressOf CallbackDoneSetTempUnit,
                          AddressOf CallbackFailSetTempUnit)
    End Sub

    ''' <summary>
    ''' Reloads local temperature and SAW configuration, then purges this HTR's diagnostic and SAW
    ''' measurement rows so that readings taken in the previous unit are not kept beside new ones.
    ''' </summary>
    Protected Sub UpdateTempUnit()

        Try
            GetLocalTemp()
            BeginLoadSAWConfig()

            'temperature variables are not shared between unit/configuration
            Dim db As DS_GUI_SWG = DSController.DtsGUI
            db.PurgeHTRDiags(Me.SNMain, -1)
            db.PurgeMeasureSAW(Me.SNMain)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

#End Region 'TemperatureUnit

End Class 'Reader

Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices
Imports Core
Imports Core.Tools
Imports DB_GUI_SWG.DB
Imports CommFireFly
Imports System.Reflection
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DB_GUI_SWG
Imports SAWSensor
Imports MiscControls
Imports CommGeneric

Partial Public Class Reader
    Implements SAWSensor.ITransceiver

#Region " Comm Management "

#Region " Local Variables "

#End Region

#Region " Properties "

#End Region

#Region " Load Config "

    ''' <summary>
    ''' Protocol for synchronous call
    ''' </summary>
    ''' <param name="sender">MsgToSend instance created In the constructor.</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub CallbackDoneLoadSAW(sender As Object, e As EventArgs)

        Try

            Dim objResultRead As MsgHTRToGUI__ResultREAD
            Dim objSetSAW As SetSAW

            'get pointer to the data in the message
            objResultRead = FireFlyTools.GetResultRead(sender)

            ' The bit field is rebuilt from this reply alone, so SAWs no longer reported do not
            ' keep their bit.
            intSAWConfiguredBitField = 0
            For Each objSetSAW In objResultRead.SAW
                'Data Source Linking 
                objSetSAW.FillDataRow(DB_GUI_SWG.DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(SNMain, objSetSAW.ID))
                'gives the position of the sawid in the dedicated bit zone
                'so that when it will completed a dialoop,  it can be check if 
                ActiveBit(intSAWConfiguredBitField, objSetSAW.ID, True)
            Next

        Catch ex As Exception
            Call ErrorManager.ProcessError(ex)
        End Try

        ' This runs even when reading the reply threw, so the commit and the loaded event always
        ' follow a successful reply.
        Call EndLoadSAW(e)

    End Sub

    Protected Sub CallbackFailLoadSAW(sender As Object, e As EventArgs)

        Try
            Dim objMsg As MsgGUIToHTR__READ

            objMsg = CType(sender, MsgGUIToHTR__READ)

            ' When the message has timed out, nothing is committed and no loaded event is raised.
            If objMsg.TooOld Then
                'No answer received after MsgToSend.intRetry + 1 attempts
                'Application has to raise a "No Reply from HTR" message 
            Else
                Call EndLoadSAW(e)
            End If

        Catch ex As Exception
            Call ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub EndLoadSAW(e As EventArgs)

        Call DB_GUI_SWG.DSController.DtsGUI.CommitConfigSAW()
        Call OnEvtSAWsLoaded(e)

    End Sub

#End Region

#Region " Get Algo Mode "

    Protected Sub GetAlgoMode()
        Call CommFirefly.GetAlgoMode(AddressOf Me.CallbackDoneGetAlgoMode, AddressOf Me.CallbackFailGetAlgoMode)
    End Sub

    Protected Sub CallbackDoneGetAlgoMode(sender As Object, e As EventArgs)

        Try

            Dim objResultRead As MsgHTRToGUI__ResultREAD
            objResultRead = FireFlyTools.GetResultRead(sender)

            Me.AlgoModeAppliedOnHTR = objResultRead.AlgoMode

            ' The SAW configuration is loaded only after the applied mode is known. A failure here
            ' raises KO, and the load does not start.
            Me.BeginLoadSAWConfig()

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub CallbackFailGetAlgoMode(sender As Object, e As EventArgs)

        ' A failure here raises KO and stops the load, so no SAW configuration is read.
        Call OnEvtKO(e)

    End Sub

#End Region

#Region " Another Algo Mode "

    ''' <summary>
    ''' This function is used not to send several requests of algo_mode to the 
    ''' HTR when nothing changed. So, it send the requested algo_mode only if the
    ''' last one sent is different from this one.
    ''' </summary>
    ''' ''' <remarks>
    ''' The purpose of intNbAlgoModeChangeAttempts is that in the case 
    ''' of the user sent a change of mode and the change is already being requested, 
    ''' we set up intNbAlgoModeChangeAttempts to 0 and sends only once again the 
    ''' request of change after the reply from the HTR, which would be the previous 
    ''' one. Let's call this one 'A'. When receiving this acknoledge, the HTR give 
    ''' back; GUI gets back its former mode which isn't the one requested by the user 
    ''' (we were in the process of switching onto the 'B' mode). Therefore the GUI 
    ''' send request of change from last mode (A) to the requested mode (B). The HTR 
    ''' might answered 'OK I'm in mode A' even if he was already in mode A and had 
    ''' not receive yet 'B' mode request. So with intNbAlgoModeChangeAttempts the 
    ''' GUI keep in mind how many times he tried to get it to the current mode (B).
    ''' The GUI try it twice with intNbAlgoModeChangeAttemptsMax. After that, it seems 
    ''' that the HTR is writing and did not reply anything. The GUI set up the mode 
    ''' to the previous one (from which it was trying to change). Moreover the GUI reread 
    ''' the mode from the HTR to be sure to be relying on the correct information.
    ''' </remarks>
    Protected Sub TransmitAlgoModeIfNeeded()

        ' Repeated calls with an unchanged GUI mode send nothing, and the attempt counter is not
        ' raised.
        If enmAlgoModeGUI <> enmAlgoModeRequestedHTR Then

            enmAlgoModeRequestedHTR = enmAlgoModeGUI
            Call TransmitRequestedAlgoMode()

        End If

    End Sub

    Protected Sub TransmitRequestedAlgoMode()
        intNbAlgoModeChangeAttempts += 1
        Call CommFirefly.SetAlgoMode(enmAlgoModeRequestedHTR, AddressOf Me.CallbackDoneTransmitAlgoMode, AddressOf Me.CallbackFailTransmitAlgoMode)
    End Sub

    Protected Overridable Sub CallbackDoneTransmitAlgoMode(sender As Object, e As EventArgs)
        'sender can be SetAlgoMode during reply or CommFirefly if direct calculation
    End Sub

    Protected Overridable Sub CallbackFailTransmitAlgoMode(sender As Object, e As EventArgs)
        'sender can be SetAlgoMode during reply or CommFirefly if direct calculation
        Call Me.ModeChangeFail()
    End Sub

    ''' <summary>
    ''' Run apply function if in mode.
    ''' If not request mode change and run function
    ''' </summary>
    ''' <param name="ptfAction_">function to run in mode.</param>
    ''' <param name="enmMode_">needed mode</param>
    ''' <remarks>
    ''' Change mode is request if mode is not applied and changing mode (applied or requested do not match enmMode_)
    ''' </remarks>
    Protected Sub ActionToDoInMode(ptfAction_ As StatusBoolEvt, enmMode_ As AlgoMode)

        Try

            ' Only one action can wait for a mode change. While one is pending, further calls
            ' return without running or queuing their action.
            If ptfAction_ Is Nothing OrElse enmMode_ = AlgoMode.UNKNOWN OrElse ptfToDoAfterModeChange IsNot Nothing Then Exit Sub

            ' While a change to another mode is still in flight (applied differs from requested),
            ' a call for a different mode is dropped. A call for the mode already being requested
            ' falls through to the else branch. There it waits on that change without sending it
            ' again.
            If enmAlgoModeAppliedOnHTR <> enmAlgoModeRequestedHTR AndAlso enmMode_ <> enmAlgoModeRequestedHTR Then Exit Sub

            If enmMode_ = enmAlgoModeAppliedOnHTR AndAlso enmMode_ = enmAlgoModeRequestedHTR Then

                'run function if already in needed mode
                ptfAction_(Me, New StatusBoolEvtArgs With {.Status = True})

            Else

                'else set as function to run, change algo mode
                ptfToDoAfterModeChange = ptfAction_

                If enmMode_ <> enmAlgoModeRequestedHTR Then

                    enmAlgoModeRequestedHTR = enmMode_
                    enmAlgoModeGUI = enmMode_
                    Call TransmitRequestedAlgoMode()


                End If

            End If

        Catch ex As Exception
            Call ErrorManager.ProcessError(ex)
        End Try

    End Sub

#End Region

#Region " Process Algo Mode "

    Protected Sub ResetAlgoModes()
        Me.enmAlgoModeAppliedOnHTR = AlgoMode.UNKNOWN
        Me.enmAlgoModeGUI = AlgoMode.UNKNOWN
        enmAlgoModeRequestedHTR = AlgoMode.UNKNOWN
    End Sub

    Protected Sub ProcessModeChange(mode_ As SetAlgoMode)

        Try

            If mode_ Is Nothing Then Exit Sub

            If enmAlgoModeRequestedHTR = mode_.AlgoMode Then

                Me.ModeChangeDone()

            Else

                ' The counter was raised once per transmission. A reply in the wrong mode triggers
                ' one resend, and a second wrong reply ends the change as failed. For example,
                ' send B (count 1), reply A, resend B (count 2), reply A, fail.
                If intNbAlgoModeChangeAttempts >= 2 Then Me.ModeChangeFail() Else TransmitRequestedAlgoMode()

            End If

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub ModeChangeDone()

        Try
            intNbAlgoModeChangeAttempts = 0

            If enmAlgoModeAppliedOnHTR <> enmAlgoModeRequestedHTR Then
                ' The previous mode is recorded only when the applied mode actually changes, so a
                ' repeated confirmation of the same mode does not overwrite it.
                enmPrecAlgoMode = enmAlgoModeAppliedOnHTR

            End If

            ' The applied mode is updated before the pending action runs, so an action that checks
            ' the mode sees the new one.
            Me.AlgoModeAppliedOnHTR = enmAlgoModeRequestedHTR

            If ptfToDoAfterModeChange IsNot Nothing Then

                ptfToDoAfterModeChange(Me, New StatusBoolEvtArgs With {.Status = True})
                ptfToDoAfterModeChange = Nothing

            End If

            Call Me.OnEvtAlgoModeChangeDone(New EventArgs)


        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub ModeChangeFail()

        Dim objEvtArgs As EventArgs = Nothing

        Try

            ' A failed change still calls the pending action, with Status False, so it can skip
            ' its work. StartUpdateFW does nothing in that case.
            If ptfToDoAfterModeChange IsNot Nothing Then

                ptfToDoAfterModeChange(Me, New StatusBoolEvtArgs With {.Status = False})
                ptfToDoAfterModeChange = Nothing

            End If

            ' The counter is raised only by TransmitRequestedAlgoMode and reset only by
            ' ModeChangeDone and ModeChangeFail. A value above 3 therefore means at least four
            ' transmissions with no completed change, for example repeated GUI requests.
            If intNbAlgoModeChangeAttempts > 3 Then

                objEvtArgs = New CrazyClickerEvtArgs

            Else

                objEvtArgs = New EventArgs
            End If

            intNbAlgoModeChangeAttempts = 0

            ' The applied mode is written back unchanged through the property rather than the
            ' field. The mode therefore falls back to the one held before the attempt.
            Me.AlgoModeAppliedOnHTR = enmAlgoModeAppliedOnHTR

            Call OnEvtKO(objEvtArgs)


        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

#End Region

#Region " command Implementation "

#Region " Modes "

    ''''' <summary>
    ''''' Set the SAW Scan Mode to the HTR. Depending on the comments
    ''''' of function BeginSetAutoStart.
    ''''' SetSAW DNA modified in order to take into account this point.
    ''''' During Scan mode selection, some of the SAW are detected by the 
    ''''' fast algorithm. Therefore, the HTR is aware of which SAW are in
    ''''' contact with the gas and which are not. Recording this information
    ''''' during initialization's diagloops is wise since the GUI does not
    ''''' really have means to detect this point. If SetSAW DNA modified
    ''''' by HTR in order to take into account this point would be accepted
    ''''' then this function might not be required and we would only need
    ''''' to change the mode.
    ''''' </summary>
    Protected Sub SetScanMode()

        ' The HTR copy is updated before any reply. The base failure callback does not roll it
        ' back. The diag loop tracking restarts for the new scan mode.
        If enmSAWScanModeGUI <> enmSAWScanModeHTR Then

            enmSAWScanModeHTR = enmSAWScanModeGUI
            intSAWDiagLoopBitField = 0
            intNbDiagLoopsDone = 0
            Call CommFirefly.SetSAWScanMode(enmSAWScanModeGUI, AddressOf Me.CallbackDoneSetScanMode, AddressOf Me.CallbackFailSetScanMode)

        End If

    End Sub

    Protected Overridable Sub CallbackDoneSetScanMode(sender As Object, e As EventArgs)

    End Sub

    Protected Overridable Sub CallbackFailSetScanMode(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Set the ID of the Scanned SAW for HTR and set:
    ''' - Scan Mode to FOCUS if ID <> 0
    ''' - Scan Mode to its rpevious value otherwise
    ''' MsgSetSAWScanMode NOT required as the SAW Scan Mode is set depending on the fact
    ''' that a SAW is EVA or not:
    ''' - Auto if SAW EVA
    ''' - Fixed 10 minutes if SAW not EVA, so as not to loose the SAW EVA.
    ''' </summary>
    Protected Sub SetIDSAWScanned()

        Dim enmSAWScanModeToSet As SAWScanMode = SAWScanMode.UNKNOWN

        If Me.CommFirefly Is Nothing Then Exit Sub

        ' ID 0 clears the focus. If the pre-focus mode was FOCUS, the mode argument stays UNKNOWN.
        If intIDSAWScannedGUI = 0 Then

            'Get Back to Previous Scan Mode
            If enmSAWScanModeBeforeFocusSAW <> SAWScanMode.SetSAWPassThrough Then
                enmSAWScanModeToSet = SAWScanMode.INSTALL
            End If

        Else

            ' When the GUI is already in FOCUS, the mode argument stays UNKNOWN and only the ID
            ' changes.
            If enmSAWScanModeGUI <> SAWScanMode.SetSAWPassThrough Then
                enmSAWScanModeToSet = SAWScanMode.SetSAWPassThrough
            End If

        End If

        Call CommFirefly.SetFocus(intIDSAWScannedGUI, enmSAWScanModeToSet, AddressOf Me.CallbackDoneIDSAWScanned, AddressOf Me.CallbackFailIDSAWScanned)

    End Sub

    Protected Sub CallbackDoneIDSAWScanned(sender As Object, e As EventArgs)

        'Copy
        intIDSAWScannedHTR = intIDSAWScannedGUI

        ' Example: while scanning in INSTALL, focusing SAW 5 stores INSTALL as the pre-focus mode
        ' and sets both copies to FOCUS; focusing another SAW keeps it. Focusing 0 afterwards
        ' restores INSTALL and clears the stored mode.
        If intIDSAWScannedHTR <> 0 Then

            'just ask the HTR to remember which SAW is forced
            If enmSAWScanModeGUI <> SAWScanMode.SetSAWPassThrough Then
                enmSAWScanModeBeforeFocusSAW = SAWScanMode.INSTALL
            ElseIf enmSAWScanModeBeforeFocusSAW = SAWScanMode.UNKNOWN Then
                enmSAWScanModeBeforeFocusSAW = SAWScanMode.SetSAWPassThrough
            End If
            enmSAWScanModeGUI = SAWScanMode.SetSAWPassThrough
            enmSAWScanModeHTR = SAWScanMode.SetSAWPassThrough

            ' The forced phase is read again each time a SAW becomes focused.
            Call GetPhaseForce()

        Else
            enmSAWScanModeGUI = enmSAWScanModeBeforeFocusSAW
            enmSAWScanModeHTR = enmSAWScanModeBeforeFocusSAW
            enmSAWScanModeBeforeFocusSAW = SAWScanMode.UNKNOWN
        End If

        Call Me.OnEvtIDSAWScannedChange(e)

    End Sub

    ''' <summary>
    ''' Set the Scan Mode to INSTALL.
    ''' Set the ID of the Scanned SAW for HTR and set:
    ''' - Scan Mode to FOCUS if ID <> 0
    ''' - Scan Mode to its rpevious value otherwise
    ''' MsgSetSAWScanMode NOT required as the SAW Scan Mode is set depending on the fact
    ''' that a SAW is EVA or not:
    ''' - Auto if SAW EVA
    ''' - Fixed 10 minutes if SAW not EVA, so as not to loose the SAW EVA.
    ''' </summary>
    Public Sub InitScanForInstall()

        If Me.CommFirefly Is Nothing Then Exit Sub

        Me.intIDSAWScannedGUI = 0
        ' The focus is cleared and the mode forced to INSTALL in one request. The GUI copies
        ' change only in the success callback.
        Call CommFirefly.SetFocus(Me.intIDSAWScannedGUI, SAWScanMode.INSTALL, AddressOf Me.CallbackDoneInitScanForInstall, AddressOf Me.CallbackFailIDSAWScanned)

    End Sub

    Protected Sub CallbackDoneInitScanForInstall(sender As Object, e As EventArgs)

        intIDSAWScannedHTR = 0
        enmSAWScanModeGUI = SAWScanMode.INSTALL
        enmSAWScanModeHTR = SAWScanMode.INSTALL
        enmSAWScanModeBeforeFocusSAW = SAWScanMode.UNKNOWN

    End Sub

    Protected Sub CallbackFailIDSAWScanned(sender As Object, e As EventArgs)

    End Sub

    Protected Function SetSAWScanned(ByVal idSAW_ As Byte, Optional ByRef SAW_ As SAWSensor.SAWSensor = Nothing) As Boolean

        Dim booSetSAWScanned As Boolean = False
        ' SAW_ is cleared first, so the caller never gets a reference left from an earlier call.
        SAW_ = Nothing
        Dim objSAW As SAWSensor.SAWSensor
        Dim objHTR_SAW As DS_GUI_SWG.HTR_SAWRow
        Try

            'Turn ON "EVALUATE BY FAST ALGO" in SAWs in SCAN 
            For Each objHTR_SAW In Me.dtrHTR.ActiveSAWs

                objSAW = objHTR_SAW.BindObject
                ' This flag is set on the matching SAW and cleared on every other active SAW. An
                ' ID of 0, or one that matches none, clears them all and returns False.
                objSAW.IsEvaluatingByFastAlgo = objSAW.IDByte = idSAW_
                If objSAW.IsEvaluatingByFastAlgo Then
                    SAW_ = objSAW
                    booSetSAWScanned = True
                End If

            Next

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

        Return booSetSAWScanned

    End Function

    Public Sub GetIDSAWScanned()
        If Me.CommFirefly IsNot Nothing Then Me.CommFirefly.GetFocus(AddressOf Me.CallbackDoneGetFocus, AddressOf Me.CallbackFailGetFocus)
    End Sub

    Protected Sub CallbackDoneGetFocus(sender As Object, e As EventArgs)

        Try

            Dim objResultRead As MsgHTRToGUI__ResultREAD
            objResultRead = FireFlyTools.GetResultRead(sender)

            ' The HTR's reported focus overwrites the GUI value, and both copies are made equal.
            intIDSAWScannedGUI = objResultRead.Focus
            intIDSAWScannedHTR = intIDSAWScannedGUI

            Call OnEvtIDSAWScannedChange(e)

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub CallbackFailGetFocus(sender As Object, e As EventArgs)

    End Sub

#End Region

#Region " FW Update "

    ''' <summary>
    ''' Update FW.
    ''' </summary>
    Public Function UpdateFW(updateFile_ As String, booMain1PDD0_ As Boolean, booSaveDB_ As Boolean) As Integer

        Dim intNbPckt As Integer = 0
        Dim intNbPcktToReturn As Integer
        Try
            'VersionChecker cannot be used in TypeSafe way since it's in Comm Layer

            intNbPckt = Me.CommFirefly.UpdateFW(updateFile_, AddressOf Me.CallbackDoneUpdateFW, AddressOf Me.CallbackFailUpdateFW, booMain1PDD0_, AddressOf Me.CheckVersionForFWUpdate, booSaveDB_)

            ' UPDATE mode is requested only when the file gave at least one packet, and
            ' StartUpdateFW runs once that mode is applied. The returned count does not show
            ' whether the update started; OnEvtFWUpdatedStarted signals that.
            If intNbPckt > 0 Then ActionToDoInMode(AddressOf StartUpdateFW, AlgoMode.UPDATE)

            intNbPcktToReturn = intNbPckt

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
            ' Any exception makes the caller see 0 packets, the same as an empty update.
            intNbPcktToReturn = 0
        End Try

        Return intNbPcktToReturn

    End Function

    Protected Sub StartUpdateFW(sender As Object, e As StatusBoolEvtArgs)

        Try
            If e.Status Then
                If Me.CommFirefly IsNot Nothing Then
                    ' The flag is set before the transfer starts and cleared by either update
                    ' callback.
                    booFWUpdating = True
                    Call OnEvtFWUpdatedStarted(e)
                    Me.CommFirefly.StartUpdateFW()
                End If
            End If
        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Function CheckVersionForFWUpdate(strVersion_ As String) As Boolean

        ' Only the first character of each version is compared, as a single-digit major number.
        ' Going from "2.4" to "3.0" prompts; "3.1" to "3.2" and "2.1" to "2.5" do not. A first
        ' character that is not a digit makes CByte throw. No is the default button, and answering
        ' No cancels the update.
        If CByte(FWVersion.Substring(0, 1)) < 3 AndAlso Not CByte(strVersion_.Substring(0, 1)) < 3 Then
            If MessageBox.Show("Additional operation need to be performed to upgrade the firmware from revision v" & FWVersion & " to v" & strVersion_ & "." & vbNewLine & vbNewLine &
                               "Please contact LormeRio support before upgrading at support@vendor.example." & vbNewLine & vbNewLine &
                               "Do you want to continue anyway?",
                               My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Protocol Done for Synchronous command.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub CallbackDoneUpdateFW(sender As Object, e As EventArgs)

        booFWUpdating = False
        Call OnEvtFWUpdatedDone(e)

    End Sub

    ''' <summary>
    ''' Protocol Fail for Synchronous command.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub CallbackFailUpdateFW(sender As Object, e As EventArgs)

        booFWUpdating = False
        Call OnEvtFWUpdatedFail(e)

    End Sub

    Public ReadOnly Property BlockSendingProgress As Byte
        Get

            If Me.CommFirefly IsNot Nothing Then
                Return Me.CommFirefly.BlockSendingProgress
            Else
                ' Nothing converts to 0 for a Byte, so no connection reads as 0 progress.
                Return Nothing
            End If

        End Get
    End Property

#End Region

#Region " Local Temperature "

    Public Sub GetLocalTemp()
        Call GetLocalTemp(AddressOf Me.CallbackDoneGetLocalTemp, AddressOf Me.CallbackFailGetLocalTemp)
    End Sub

    ''' <summary>
    ''' Message to get the local temperature
    ''' </summary>
    Protected Sub GetLocalTemp(ptfCallbackDone_ As EventHandler, ptfCallbackFail_ As EventHandler)

        If Me.CommFirefly IsNot Nothing Then

            'Indicate that temperature is to be rereaded from HTR instead of setting it to the value in the upDownTemp.
            sngLocalTempToSet = Single.PositiveInfinity
            Me.CommFirefly.GetLocalTemp(ptfCallbackDone_, ptfCallbackFail_)

        End If

    End Sub

    ''' <summary>
    ''' Message to get the local temperature.
    ''' </summary>
    Protected Sub CallbackDoneGetLocalTemp(sender As Object, e As EventArgs)

        Try

            Dim objResult As MsgHTRToGUI__ResultREAD
            objResult = FireFlyTools.GetResultRead(sender)

            'Just illustrate that we changed of value
            sngLocalTemp = objResult.LocalTemp

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

        ' Success and failure share the same ending, so the pending value is cleared and the
        ' change event is raised in both cases.
        Call CallbackFailGetLocalTemp(sender, e)

    End Sub

    Protected Sub CallbackFailGetLocalTemp(sender As Object, e As EventArgs)

        sngLocalTempToSet = Single.NaN
        Call OnEvtLocalTempChanged(e)

    End Sub

    ''' <summary>
    ''' Message to setup the local temperature which has just been changed.
    ''' </summary>
    Protected Sub SetLocalTemp()

        If CommFirefly IsNot Nothing Then
            Call CommFirefly.SetLocalTemp(sngLocalTempToSet, AddressOf Me.CallbackSetLocalTempDone, AddressOf Me.CallbackSetLocalTempFail)
        End If

    End Sub

    Protected Sub CallbackSetLocalTempDone(sender As Object, e As EventArgs)

        ' The new temperature is kept only after the HTR has acknowledged it.
        sngLocalTemp = sngLocalTempToSet
        ' The ending is shared with the failure path so both clear the pending value and raise the
        ' change event. sngLocalTemp is updated only on success.
        Call CallbackSetLocalTempFail(sender, e) 'for easer internal procedure

    End Sub

    Protected Sub CallbackSetLocalTempFail(sender As Object, e As EventArgs)

        sngLocalTempToSet = Single.NaN
        Call OnEvtLocalTempChanged(e)

    End Sub

#End Region

#Region "Commission/Uncommission"

    Protected Sub SetCommissioned(booCommit_ As Boolean)

        If Me.CommFirefly IsNot Nothing Then
            Me.CommFirefly.SetCommissioned(booCommit_, AddressOf Me.CallbackDoneSetCommissioned, AddressOf Me.CallbackFailCommissioned)
            'Memorize with the fact that it has been asked to change and not
            'what it actually is!
            Me.SAWCommissioned = booCommit_
        End If

    End Sub

    Protected Sub GetCommissioned()

        If CommFirefly IsNot Nothing Then Call CommFirefly.GetCommissioned(AddressOf Me.CallbackDoneGetCommissioned, AddressOf Me.CallbackFailCommissioned)

    End Sub

    Protected Sub CallbackDoneGetCommissioned(sender As Object, e As EventArgs)

        Try

            Dim objResultRead As MsgHTRToGUI__ResultREAD
            objResultRead = FireFlyTools.GetResultRead(sender)

            Me.SAWCommissioned = objResultRead.Commissioned
            'CALL NEXT
            Call Me.GetAlgoMode()

        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub CallbackDoneSetCommissioned(sender As Object, e As EventArgs)
        'Perform update in DB only when committing is done. But then whatever
        'Comm result capture, GUI shall be ready to accept new SAWScannned.
        'Protection Faulty SAW Change put in place during commissioning shall be 
        'maintained during the commission.	
        Call OnEvtCommitSAW(True)
    End Sub

    Protected Sub CallbackFailCommissioned(sender As Object, e As EventArgs)
        Call OnEvtKO(e)
    End Sub

#End Region

#Region "Load Commission/Uncommission SAW"

    Public Sub GetCommissionedSAW()

        Try
            CommFirefly.GetCommissionedSAW(AddressOf Me.CallbackDoneGetCommissionedSAW, AddressOf Me.CallbackFailGetCommissionedSAW)
        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub LoadCommissioningSAW(sender As Object)

        Try

            Dim objResultRead As MsgHTRToGUI__ResultREAD
            objResultRead = FireFlyTools.GetResultRead(sender)

            'Erase all existing phases in DB
            DB_GUI_SWG.DSController.DtsGUI.HTR_SAW.EraseCommittedPhases(SNMain)

            Dim objCommitingSAW As JSonCommissioningSAW
            Dim objHTR_SAW As DS_GUI_SWG.HTR_SAWRow

            For Each objCommitingSAW In objResultRead.CommissioningSAW

                objHTR_SAW = DB_GUI_SWG.DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(SNMain, objCommitingSAW.ID)

                ' IDs that the HTR reports but the DB lacks are skipped, and the load does not
                ' fail.
                If objHTR_SAW Is Nothing Then
                    'Transmitter may not exist anymore in the HTR but still exist in the Update database
                    'Continue Normally
                Else
                    'Update DB with value from the HTR
                    objHTR_SAW.Commissioned = True
                    objHTR_SAW.CommitStatus = "COMMISSIONED"
                    objHTR_SAW.PhaseCommit = objCommitingSAW.PhaseCode
                    objHTR_SAW.ForcedPhase = objCommitingSAW.ForcedPhase

                End If

            Next

            ' This clears the row change flags after the HTR values have been copied in.
            DB_GUI_SWG.DSController.DtsGUI.HTR_SAW.AcceptChanges()

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub LoadCommissioningSAWOptime(sender As Object)

        Dim objResultRead As MsgHTRToGUI__ResultREAD
        Dim objCommitingSAW As JSonCommissioningSAW
        Dim objHTR_SAW As DS_GUI_SWG.HTR_SAWRow
        Dim hshtCommissionedSAW As New Hashtable
        Dim objOptimisticMatch As Object
        Dim objSAWCommitEvtArgs As New SAWCommitEvtArgs
        Try

            'Parse results for current HTR
            objResultRead = FireFlyTools.GetResultRead(sender)

            'Parse data retrieved differently dequeing messages
            objSAWCommitEvtArgs.Status = True

            'fill mapping hashtable gathering SAW parsed individually and ID
            For Each objCommitingSAW In objResultRead.CommissioningSAW
                ' Hashtable.Add throws on a duplicate ID. The whole load then goes to the catch,
                ' and no commit event is raised.
                hshtCommissionedSAW.Add(objCommitingSAW.ID, objCommitingSAW)
            Next

            'Always does the loop since conf could have changed between GUI an HTR
            'Update Row status for SAW and check if the state changed above the 
            'optimistic approach
            DB_GUI_SWG.DSController.DtsGUI.HTR_SAW.AcceptChanges()

            ' data comparison GUI - HTR

            'GUI active - SAW comparison
            For Each objHTR_SAW In Me.dtrHTR.ActiveSAWs

                objCommitingSAW = Nothing
                ' Hashtable returns Nothing for a missing key, which marks the SAW as not
                ' commissioned on the HTR.
                objOptimisticMatch = hshtCommissionedSAW(objHTR_SAW.ID)

                'mapping found
                If objOptimisticMatch IsNot Nothing Then
                    objCommitingSAW = objOptimisticMatch
                End If

                ' config modified (+ local method to Optimistic mode) => high level Event with result (giving SAWID) nedded
                If (objCommitingSAW IsNot Nothing) Xor objHTR_SAW.Commissioned Then

                    If objCommitingSAW Is Nothing Then
                        'SAW was commissioned and it is not seen as commissioned anymore (communication problem, device failure, SAW failure...).
                        'It needs to be uncommissioned in order to evaluate gas leakage.
                        'Require start of the commissioning process.
                        objHTR_SAW.PhaseCommit = Enumerations.CalcPhaseID.UNKNOWN
                        objHTR_SAW.ForcedPhase = False
                        objSAWCommitEvtArgs.SAWCommitResult(SAWCommitIndex.SAW_COMMIT_FAIL, objHTR_SAW.ID) = True
                    Else
                        'Update HTR
                        objHTR_SAW.PhaseCommit = objCommitingSAW.PhaseCode
                        objHTR_SAW.ForcedPhase = objCommitingSAW.ForcedPhase
                        objSAWCommitEvtArgs.SAWCommitResult(SAWCommitIndex.SAW_UNCOMMIT_FAIL, objHTR_SAW.ID) = True
                    End If


                    ' config changed (+ local method to Optimistic mode)   
                Else
                    'SAW was commissioned and its commissioning was discerned by GUI
                    'or the commissioning of a SAW has been rejected by the HTR due to its quality.
                    If objHTR_SAW.Commissioned Then
                        'Update HTR
                        objHTR_SAW.PhaseCommit = objCommitingSAW.PhaseCode
                        objHTR_SAW.ForcedPhase = objCommitingSAW.ForcedPhase
                        objSAWCommitEvtArgs.SAWCommitResult(SAWCommitIndex.SAW_COMMIT_DONE, objHTR_SAW.ID) = True
                    Else
                        'no action from HTR says that something has changed
                        objHTR_SAW.PhaseCommit = Enumerations.CalcPhaseID.UNKNOWN
                        objHTR_SAW.ForcedPhase = False
                        objSAWCommitEvtArgs.SAWCommitResult(SAWCommitIndex.SAW_UNCOMMIT_DONE, objHTR_SAW.ID) = True
                    End If
                End If

                'next line of code allows protocol to Optimistic mode
                objHTR_SAW.Commissioned = objCommitingSAW IsNot Nothing
                If objHTR_SAW.Commissioned Then
                    objHTR_SAW.CommitStatus = SAWSensor.SAWSensor.COMMIT_STATUS(1)
                Else
                    objHTR_SAW.CommitStatus = SAWSensor.SAWSensor.COMMIT_STATUS(0)
                End If

            Next

            'Protocol is Optimistic, event will always be raised with error in SAW_ReportResult
            'Transfer to Owner of Reader is always successful
            Call Me.OnEvtCommitSAW(objSAWCommitEvtArgs)

            ' reseting modification flags on DB
            DB_GUI_SWG.DSController.DtsGUI.HTR_SAW.AcceptChanges()

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub CallbackDoneGetCommissionedSAW(sender As Object, e As EventArgs)

        ' LoadCommissioningSAW catches its own errors, so the loaded event is raised even when
        ' loading failed.
        LoadCommissioningSAW(sender)

        Call Me.OnEvtSAWCommitLoaded(e)

    End Sub

    Protected Sub CallbackFailGetCommissionedSAW(sender As Object, e As EventArgs)
        'Protocol global fail => do nothing 
    End Sub

#End Region

#Region "Set Commissioning SAW"

    ''' <summary>
    ''' essentially transfer to button "Commit all SAWs".
    ''' Required that the Diagnostics are done.
    ''' </summary>
    Public Sub StopScanAndCommit()

        Try
            If Me.CommFirefly Is Nothing Then Exit Sub

            'Stop Scanning Only if running 
            If enmSAWScanModeHTR = SAWScanMode.INSTALL OrElse enmSAWScanModeGUI = SAWScanMode.INSTALL Then
                'Force Change Algo Mode to Fast Algo if required 
                SetCommissionnedSAW()
            Else
                ' Both copies are set before the HTR replies.
                enmSAWScanModeGUI = SAWScanMode.INSTALL
                enmSAWScanModeHTR = SAWScanMode.INSTALL
                Call CommFirefly.SetSAWScanMode(enmSAWScanModeGUI, AddressOf Me.CallbackDoneStopScanAndCommit, AddressOf Me.CallbackFailSetCommissionedSAW)
            End If

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Protected Sub CallbackDoneStopScanAndCommit(sender As Object, e As EventArgs)

        'SetCommissionedSAW does update DB and GUI
        SetCommissionnedSAW()

    End Sub

    Protected Sub SetCommissionnedSAW(ptfCallbackDone_ As System.EventHandler, ptfCallbackFail_ As System.EventHandler)

        Dim objHTR_SAW As DS_GUI_SWG.HTR_SAWRow
        Dim objCommissioningSAW As JSonCommissioningSAW
        Dim objCommittingSAW As New List(Of JSonCommissioningSAW)

        Try

            ' Only SAWs marked commissioned in the local DB are sent, each with PhaseOverride as
            ' its phase code. An empty list is sent when none are marked.
            For Each objHTR_SAW In DB_GUI_SWG.DSController.DtsGUI.HTR_SAW.CommissionedSAW(SNMain)

                'Update Reader's comm layer Json command
                objCommissioningSAW = New JSonCommissioningSAW With {.ID = objHTR_SAW.ID, .PhaseCode = objHTR_SAW.PhaseOverride}
                'Updates list of JSonCommissioningSAW
                objCommittingSAW.Add(objCommissioningSAW)
            Next

            CommFirefly.SetCommissionedSAW(objCommittingSAW, ptfCallbackDone_, ptfCallbackFail_)

        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try

    End Sub

    Public Sub SetCommissionnedSAW()
        Call SetCommissionnedSAW(AddressOf Me.CallbackDoneSetCommissionedSAW, AddressOf Me.CallbackFailSetCommissionedSAW)
    End Sub

    Protected Sub CallbackDoneSetCommissionedSAW(sender As Object, e As EventArgs)

        Try
            ' After the HTR accepts the list, it is read back so that the DB reflects what the HTR
            ' actually kept.
            CommFirefly.GetCommissionedSAW(AddressOf Me.CallbackDoneGetAfterSetCommissionedSAW, AddressOf Me.CallbackFailSetCommissionedSAW)
        Catch ex As Exception
            Call Core.ErrorManager.ProcessError(ex)
        End Try


    End Sub

    Protected Sub CallbackDoneGetAfterSetCommissionedSAW(sender As Object, e As EventArgs)
        Call LoadCommissioningSAWOptime(sender)
    End Sub

    Protected Sub CallbackFailSetCommissionedSAW(sender As Object, e As EventArgs)
        Call Me.OnEvtCommitSAW(False)
    End Sub

    Public Sub GetSAWCommitDate()
        If Me.CommFirefly IsNot Nothing Then Call Me.CommFirefly.GetSAWCommitDate(AddressOf Me.CallbackDoneGetSAWCommitDate, AddressOf Me.CallbackFailGetSAWCommitDate)
    End Sub

    Protected Sub CallbackDoneGetSAWCommitDate(sender As Object, e As EventArgs)
        Try
            Dim objResultRead As MsgHTRToGUI__ResultREAD
            objResultRead = FireFlyTools.GetResultRead(sender)
            dteSAWCommitDate = objResultRead.SAWCommitDate
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex)
        End Try
    End Sub

    Protected Sub CallbackFailGetSAWCommitDate(sender As Object, e As EventArgs)
    End Sub

#End Region

#Region "Working Point"

    Public Sub SetLocalTempAsRef(useLocalTemp_ As Boolean, phaseID_ As Byte)

        ' PhaseID is stored before the request, because SetWorkingPoint reads it once the local
        ' temperature reference is acknowledged.
        Me.PhaseID = phaseID_

        If Me.CommFirefly IsNot Nothing Then
            Call Me.CommFirefly.SetLocalTempAsRef(useLocalTemp_, AddressOf Me.CallbackDoneSetLocalTempAsRef, AddressOf Me.CallbackFailSetLocalTempAsRef)
        End If

    End Sub

    Public Sub SetWorkingPoint()
        If Me.CommFirefly IsNot Nothing Then
            Call Me.CommFirefly.SetWorkingPoint(PhaseID, AddressOf Me.CallbackDoneSetWorkingPoint, AddressOf Me.CallbackFailSetWorkingPoint)
        End If
    End Sub

    Public Property PhaseID As Byte

#End Region

#Region "Commissioning"

    Protected Sub CallbackDoneSetLocalTempAsRef(sender As Object, e As EventArgs)
        ' The working point is set only after the local temperature reference has succeeded.
        Call SetWorkingPoint()
    End Sub

    Protected Sub CallbackFailSetLocalTempAsRef(sender As Object, e As EventArgs)
        Call Me.OnEvtCommissioningRequestFailed(e)
    End Sub

    Protected Sub CallbackDoneSetWorkingPoint(sender As Object, e As EventArgs)
    End Sub

    Protected Sub CallbackFailSetWorkingPoint(sender As Object, e As EventArgs)
        Call Me.OnEvtCommissioningRequestFailed(e)
    End Sub

#End Region

    Public Sub GetPhaseForce()
        If CommFirefly IsNot Nothing Then Call CommFirefly.GetPhaseForce(AddressOf Me.CallbackDoneGetPhaseForce, AddressOf Me.CallbackFailGetPhaseForce)
    End Sub

#End Region

#End Region

#Region " Attributes "

#End Region

#Region "Interface ITransceiver"

#End Region

End Class

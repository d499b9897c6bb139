' Turns publications received from the reader into sensor state, dataset rows and events, and
' drives the asynchronous save and load of group and SAW sensor configuration through CommFirefly.
' ProcessPubsReception dispatches each valid publication to one Process* handler, which updates
' fields or DtsGUI tables and then raises the matching On* event. Debug publications collect in
' objPhases until a diagnostic publication consumes them and replaces objPhases with a fresh
' SAWPhases. Saving sends changed groups first, then changed SAWs, using intIndexGroupSaving and
' intIndexSAWSaving to sequence the shared CallbackDoneSave. Loading reads all groups, then always
' continues with all SAWs.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Data
Imports System.Linq
Imports CommFireFly
Imports CommGeneric
Imports Core
Imports DB_GUI_SWG
Imports SAWSensor


Partial Public Class Reader
    Implements SAWSensor.ITransceiver

#Region "Attributes"

#End Region '/Attributes

#Region "Events"


    ''' <summary>
    ''' Each On* method only raises its event with Me as sender; the Overridable ones let a subclass
    ''' intercept the notification before or instead of raising it.
    ''' </summary>
    Protected Overridable Sub OnEvtPDDInstallLoaded(ByVal e As EventArgs)
        RaiseEvent EvtPDDInstallLoaded(Me, e)
    End Sub


    Protected Overridable Sub OnEvtPDDInstallPub(ByVal e As EventArgs)
        RaiseEvent EvtPDDInstallPub(Me, e)
    End Sub

    Protected Overridable Sub OnEvtPDDInstallSaved(ByVal e As EventArgs)
        RaiseEvent EvtPDDInstallSaved(Me, e)
    End Sub

    Protected Overridable Sub OnEvtDbDownloadDone(ByVal e As EventArgs)
        RaiseEvent EvtDbDownloadDone(Me, e)
    End Sub
    Protected Overridable Sub OnEvtDbDownloadFail(ByVal e As EventArgs)
        RaiseEvent EvtDbDownloadFail(Me, e)
    End Sub
    Protected Overridable Sub OnEvtDbUploadDone(ByVal e As EventArgs)
        RaiseEvent EvtDbUploadDone(Me, e)
    End Sub
    Protected Overridable Sub OnEvtDbUploadFail(ByVal e As EventArgs)
        RaiseEvent EvtDbUploadFail(Me, e)
    End Sub

    ''' <summary>
    ''' Unlike its neighbours this one is not Overridable, so a subclass cannot intercept it.
    ''' </summary>
    Protected Sub OnEvtBatteryLevelReceived(ByVal e As EventArgs)
        RaiseEvent EvtBatteryLevelReceived(Me, e)
    End Sub

    Protected Overridable Sub OnEvtDateReceived(ByVal e As EventArgs)
        RaiseEvent EvtDateReceived(Me, e)
    End Sub

    Protected Overridable Sub OnEvtIPSettingsChanged(ByVal e As EventArgs)
        RaiseEvent EvtIPSettingsChanged(Me, e)
    End Sub

    Protected Overridable Sub OnEvtGetTempUnit(ByVal e As EventArgs)
        RaiseEvent EvtGetTempUnit(Me, e)
    End Sub

    Protected Overridable Sub OnEvtSetTempUnit(ByVal e As EventArgs)
        RaiseEvent EvtSetTempUnit(Me, e)
    End Sub


#End Region 'Events

#Region "Processing"

    ''' <summary>
    ''' Only the publications of type slot 0 are walked, up to NbPubsPerType(0). The Try wraps the
    ''' whole loop, so an exception in one handler abandons the rest of the batch after logging.
    ''' </summary>
    Protected Sub ProcessPubsReception(ByVal e As ReceptionEvtArgs)
        Try
            For i As Integer = 0 To e.NbPubsPerType(0) - 1
                Dim pub As MsgHTRToGUI__Pub = CType(e.PubReceived(0).Item(i), MsgHTRToGUI__Pub)
                ' Invalid publications are skipped without notice.
                If pub.Valid Then
                    Select Case pub.PubType
                        Case TypePubHTR.PUB_HTR_MODE
                            ProcessModeChange(pub.PUB_HTR_MODE)
                        Case TypePubHTR.PUB_INSTALL_SAW_CURRENT
                            ProcessCurrentSAW(CByte(pub.PUB_INSTALL_SAW_CURRENT.ID))
                        Case TypePubHTR.PUB_ALGO_SENSOR_DIAGNOSTIC
                            ProcessSAWDiagnostic(pub.PUB_ALGO_SENSOR_DIAGNOSTIC, pub.DateArrival)
                        Case TypePubHTR.PUB_F0_SHIFTED
                            Me.Processf0Shifted(pub.PUB_F0_SHIFTED)
                        Case TypePubHTR.PUB_INSTALL_PDD_PROGRESS
                            Me.ProcessPDDInstall(pub.PUB_INSTALL_PDD_PROGRESS)
                        Case TypePubHTR.PUB_ALGO_DEBUG
                            ' Debug data is only stored here; ProcessSAWDiagnostic consumes it
                            ' later through FillSAWDiagsOnDts.
                            objPhases.StorePubDebug(pub.PUB_ALGO_DEBUG)
                        Case TypePubHTR.PUB_MEAS_SAW
                            Me.ProcessSAWMeasure(pub.PUB_MEAS_SAW)
                        Case TypePubHTR.PUB_MEAS_PDD
                            Me.ProcessPDDMeasure(pub.PUB_MEAS_PDD)
                        Case TypePubHTR.PUB_MEAS_ENV
                            Me.ProcessENVMeasure(pub.PUB_MEAS_ENV)
                        Case TypePubHTR.PUB_GROUP_ALARM
                            Me.ProcessGroupAlarm(pub.PUB_GROUP_ALARM)
                        Case TypePubHTR.PUB_PDD_ALARM
                            Me.ProcessPDDAlarm(pub.PUB_PDD_ALARM)
                        Case TypePubHTR.PUB_INSTALL_SAW
                        Case TypePubHTR.PUB_BATTERY_LEVEL
                    End Select
                End If
                pub = Nothing
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Protected Sub ProcessGroupAlarm(ByVal pub_ As PubGroupAlarm)
        If pub_ IsNot Nothing Then

        End If
    End Sub
    Protected Sub ProcessPDDAlarm(ByVal pub_ As PubPDDAlarm)
        If pub_ IsNot Nothing Then

        End If
    End Sub

    ''' <summary>
    ''' Sets both the reader-side and GUI-side scanned IDs so the two views agree before listeners
    ''' are told of the change.
    ''' </summary>
    Protected Sub ProcessCurrentSAW(ByVal idSAW_ As Byte)

        Me.intIDSAWScannedHTR = idSAW_
        Me.intIDSAWScannedGUI = idSAW_
        SetSAWScanned(idSAW_, Nothing)
        OnEvtIDSAWScannedChange(New EventArgs)

    End Sub

    Protected Sub ProcessENVMeasure(ByVal pub_ As PubMeasEnv)
        Try
            pub_.AddToTable()
            OnEvtENVMeasure(New EnvMeasEvtArgs() With {.Measure = pub_})
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The serial number is stamped before AddToTable so the new row belongs to this reader.
    ''' </summary>
    Protected Sub ProcessPDDMeasure(ByVal pub_ As PubPDDMeasure)
        Try
            pub_.SN_HTR = Me.SNMain
            pub_.AddToTable()
            ' Committing the table right away keeps measurement rows out of any later GetChanges.
            DSController.DtsGUI.PDD_MEASURES.AcceptChanges()
            OnEvtPDDMeasure(New EventArgs)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Keeps the latest install-progress publication for listeners to read when the event fires.
    ''' </summary>
    Protected Sub ProcessPDDInstall(ByVal pub_ As PubPDDInstall)
        Me.objLastPubInstallPDD = pub_
        OnEvtPDDInstallPub(New EventArgs)
    End Sub

    ''' <summary>
    ''' Nothing happens unless SetSAWScanned returns True; objSensor is then used as filled in by
    ''' that call.
    ''' </summary>
    Protected Sub ProcessSAWDiagnostic(ByVal algoSensorDiag_ As SAWDiagnosticValues, ByVal dteArrival_ As Date)
        Dim objSensor As SAWSensor.SAWSensor = Nothing
        Dim evt As SensorDiagnosticEvtArgs
        Try
            If SetSAWScanned(algoSensorDiag_.ID, objSensor) Then
                algoSensorDiag_.FillSAWDiagsOnDts(Me.SNMain, Me.objPhases, Me.LocalTemp)

                objSensor.DateLastPub = dteArrival_
                objSensor.Result = algoSensorDiag_.ResultEnm
                objSensor.PhaseCode = algoSensorDiag_.SelectedPhase
                ' A diagnostic temperature is kept only for a valid measure whose result is FOUND
                ' or MseSelectionTemperatureOutsideSpecs; any other outcome clears the column.
                If algoSensorDiag_.ValidMeasure AndAlso
                    (algoSensorDiag_.ResultEnm = SAWSensor.SAWDiagnosticValues.SAWDiagnosticResult.FOUND OrElse
                    algoSensorDiag_.ResultEnm = SAWSensor.SAWDiagnosticValues.SAWDiagnosticResult.MseSelectionTemperatureOutsideSpecs) Then
                    objSensor.DiagTemp = CSng(algoSensorDiag_.Measure)
                Else
                    objSensor.Tuple.SetDiagTempNull()
                End If

                evt = New SensorDiagnosticEvtArgs With {.SAWSensorID = CByte(objSensor.ID),
                                                        .IsComplete = True,
                                                        .SAWDiagnostic = algoSensorDiag_}
                ' The collected phases were just written by FillSAWDiagsOnDts, so a new SAWPhases
                ' starts collecting for the next diagnostic.
                Me.objPhases = New SAWPhases
                objSensor.IsEvaluatingByFastAlgo = False

                ' Passes the sensor ID and True to Tools.ActiveBit on the loop bit field and
                ' counts one completed loop.
                Tools.ActiveBit(Me.intSAWDiagLoopBitField, algoSensorDiag_.ID, True)
                Me.intNbDiagLoopsDone += 1
                ' In diagnostic-loop mode each result first drops the reader to pass-through. With
                ' intNbDiagLoopsToDo = 3, the first two results take the restart path and the
                ' third resets the count to 0 and ends the loop.
                If Me.CurrentScanMode = SAWScanMode.SetSAWDiagnosticLoopNoStore Then
                    Me.enmSAWScanModeGUI = SAWScanMode.SetSAWPassThrough
                    Me.enmSAWScanModeHTR = SAWScanMode.SetSAWPassThrough
                    If Me.intNbDiagLoopsDone >= Me.intNbDiagLoopsToDo Then
                        Me.intNbDiagLoopsDone = 0
                        CommFirefly.SetSAWScanMode(SAWScanMode.SetSAWPassThrough,
                                                   AddressOf CallbackDoneStopEndedLoop,
                                                   AddressOf CallbackFailSetScanMode)
                    Else
                        CommFirefly.SetSAWScanMode(SAWScanMode.SetSAWPassThrough,
                                                   AddressOf CallbackDoneRestartLoop,
                                                   AddressOf CallbackFailSetScanMode)
                    End If
                Else
                    ' Outside the loop mode, no loop progress is kept.
                    Me.intSAWDiagLoopBitField = 0
                End If

                ' Listeners are notified only after scan mode and loop counters are updated.
                OnSensorDiagnostic(evt)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Protected Sub Processf0Shifted(ByVal pub_ As Pubf0Shifted)
        Try
            OnEvtf0Shifted(New F0ShiftedEvtArgs With {.F0Shifted = pub_})
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reached once the final switch to pass-through succeeds, closing the diagnostic loop.
    ''' </summary>
    Protected Sub CallbackDoneStopEndedLoop(ByVal sender As Object, ByVal e As EventArgs)
        OnEvtSAWDiagLoopDone(e)
    End Sub

    ''' <summary>
    ''' After pass-through is confirmed, puts both mode fields back to the loop mode and asks the
    ''' reader for another diagnostic pass.
    ''' </summary>
    Protected Sub CallbackDoneRestartLoop(ByVal sender As Object, ByVal e As EventArgs)
        Me.enmSAWScanModeGUI = SAWScanMode.SetSAWDiagnosticLoopNoStore
        Me.enmSAWScanModeHTR = SAWScanMode.SetSAWDiagnosticLoopNoStore
        CommFirefly.SetSAWScanMode(SAWScanMode.SetSAWDiagnosticLoopNoStore,
                                   AddressOf CallbackDoneContinueLoop,
                                   AddressOf CallbackFailSetScanMode)
    End Sub
    Protected Sub CallbackDoneContinueLoop(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' Measures for a sensor with no HTR_SAW row for this reader are dropped.
    ''' </summary>
    Protected Sub ProcessSAWMeasure(ByVal measure_ As PubSAWMeasure)
        Try
            Dim htrSAW As DS_GUI_SWG.HTR_SAWRow = DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(Me.SNMain, measure_.ID)
            If htrSAW IsNot Nothing Then
                measure_.AddToTable(Me.SNMain)
                ' MeasTemp is only updated in Install or quick-view mode; writing it leaves the
                ' HTR_SAW row changed, so a later SaveSAWs picks it up through GetChanges.
                If Me.enmAlgoModeAppliedOnHTR = AlgoMode.Install OrElse Me.enmAlgoModeAppliedOnHTR = AlgoMode.AM_SENSOR_QUICK_VIEW Then
                    If Single.IsNaN(measure_.Temp) Then
                        htrSAW.SetMeasTempNull()
                    Else
                        htrSAW.MeasTemp = measure_.Temp
                    End If
                    OnEvtSAWMeasure(New EventArgs)
                End If

            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region '/Processing

#Region "Save"



    ''' <summary>
    ''' Asks for SaveSAWConfig to run in DIAG mode; the save itself starts from that callback.
    ''' </summary>
    Public Sub BeginSaveSAWConfig()


        Me.ActionToDoInMode(New StatusBoolEvt(AddressOf Me.SaveSAWConfig), AlgoMode.DIAG)

    End Sub

    ''' <summary>
    ''' Starts the chain groups then SAWs, each step sending changed rows and continuing from
    ''' CallbackDoneSave.
    ''' </summary>
    Protected Sub SaveSAWConfig(ByVal sender As Object, ByVal e As StatusBoolEvtArgs)
        Dim tbl As DataTable = Nothing
        Dim row As DS_GUI_SWG.GROUPRow = Nothing
        Dim listGroupToSave As List(Of SAWSensorsGroup) = New List(Of SAWSensorsGroup)
        Try

            ' A False status means the DIAG mode request failed, so the save is reported as failed
            ' at once.
            If e.Status = False Then
                Me.CallbackFailSave(sender, e)
                Exit Sub
            End If

            ' Both indexes start at 0 so CallbackDoneSave sees the group step as the one being
            ' confirmed.
            booSaving = True
            dteBeginSave = Date.Now
            intIndexGroupSaving = 0
            intIndexSAWSaving = 0

            '/save GROUP changes
            ' A group whose alarm thresholds (its GROUP_PARAM rows) changed is a changed group too.
            For Each rowGroup As DS_GUI_SWG.GROUPRow In Me.dtrHTR.AllGroups
                ' A group row still Unchanged is marked modified when any of its GROUP_PARAM rows
                ' was modified, so GetChanges below includes it.
                If rowGroup.RowState = DataRowState.Unchanged AndAlso DSController.DtsGUI.GROUP_PARAM.Select(rowGroup.GpaFilter).Any(Function(p) p.RowState = DataRowState.Modified) Then rowGroup.SetModified()
            Next
            ' Only Modified group rows are sent; added or deleted rows are not taken here.
            tbl = DSController.DtsGUI.GROUP.GetChanges(DataRowState.Modified)
            ' With no group changes the group step is marked done and the SAW step runs directly.
            If tbl Is Nothing OrElse tbl.Rows.Count = 0 Then
                Me.intIndexGroupSaving = 6 'index to save group = 6
                Me.SaveSAWs()
                Exit Sub
            Else
                For Each row In tbl.Rows
                    Dim group As SAWSensorsGroup = New SAWSensorsGroup(row, Me)
                    listGroupToSave.Add(group)
                Next
            End If
            CommFirefly.SaveGroups(listGroupToSave, AddressOf CallbackDoneSave, AddressOf CallbackFailSave)

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Sends every changed HTR_SAW row as a SetSAW and moves intIndexSAWSaving to 18 or more, which
    ''' CallbackDoneSave reads as the SAW step being sent.
    ''' </summary>
    Protected Sub SaveSAWs()
        Dim tbl As DataTable = Nothing
        Dim row As DS_GUI_SWG.HTR_SAWRow = Nothing
        Dim listSensors As List(Of SetSAW) = New List(Of SetSAW)

        Try
            tbl = DSController.DtsGUI.HTR_SAW.GetChanges
            ' With nothing to send the save is reported successful straight away.
            If tbl Is Nothing OrElse tbl.Rows.Count = 0 Then
                intIndexSAWSaving += 18
                OnEvtSAWsSaved(New StatusBoolEvtArgs() With {.Status = True})
                Exit Sub
            Else
                For Each row In tbl.Rows
                    Dim sensor As SetSAW = New SetSAW(row)
                    listSensors.Add(sensor)
                Next
            End If
            CommFirefly.SaveSAWs(listSensors, AddressOf CallbackDoneSave, AddressOf CallbackFailSave)
            intIndexSAWSaving += 18

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Serves both steps. Trace: groups sent with SAW index 0, so this sets the group index to 6
    ''' and calls SaveSAWs; once SAWs are sent the index is 18 and the next call reports success.
    ''' </summary>
    Protected Sub CallbackDoneSave(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If Me.intIndexSAWSaving = 0 Then
                Me.intIndexGroupSaving = 6
            ElseIf Me.intIndexSAWSaving >= 18 Then
                OnEvtSAWsSaved(New StatusBoolEvtArgs() With {.Status = True})
                Exit Sub
            End If
            Me.SaveSAWs()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Reports the save through the same event, leaving Status unset.
    ''' </summary>
    Protected Sub CallbackFailSave(ByVal sender As Object, ByVal e As EventArgs)
        OnEvtSAWsSaved(New StatusBoolEvtArgs())
    End Sub

#End Region '/Save


#Region "Load"

    ''' <summary>
    ''' Load with the default callbacks, which go on to load the SAWs once groups are read.
    ''' </summary>
    Protected Sub BeginLoadSAWConfig()
        Me.BeginLoadSAWConfig(AddressOf CallbackDoneLoadGroup, AddressOf CallbackFailLoadGroup)
    End Sub

    ''' <summary>
    ''' Groups are reset to defaults before the read so groups absent from the reply keep default
    ''' values.
    ''' </summary>
    Protected Sub BeginLoadSAWConfig(ByVal ptfCallbackDone_ As EventHandler,
                                     ByVal ptfCallbackFail_ As EventHandler)
        Try
            OnEvtBeginLoadSAW(New EventArgs)
            Me.DefaultInitAllGroup()
            CommFirefly.ReadAllGroups(ptfCallbackDone_,
                                          ptfCallbackFail_)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Copies each received group into the object bound to its existing GROUP row for this reader.
    ''' </summary>
    Protected Sub CallbackDoneLoadGroup(ByVal sender As Object, ByVal e As EventArgs)
        Try
            'GetGroup
            Dim msgFromHTR As MsgHTRToGUI__ResultREAD = FireFlyTools.GetResultRead(sender)

            For Each group As SAWSensorsGroup In msgFromHTR.Group
                ' A zero serial number aborts the copy because rows are looked up by reader serial
                ' number.
                If Me.SNMain = 0 Then
                    Throw New Exception("Unmanaged reader serial number error")
                End If
                Dim row As DS_GUI_SWG.GROUPRow = DSController.DtsGUI.GROUP.FindByIDSN_HTR(group.IDByte, Me.SNMain)
                Dim newGroup As SAWSensorsGroup = CType(row.BindObject, SAWSensorsGroup)
                newGroup.Clone(group)
                newGroup = Nothing
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        ' Called on success as well as failure, so the SAW load always follows the group load.
        CallbackFailLoadGroup(sender, e)
    End Sub

    Protected Sub CallbackFailLoadGroup(ByVal sender As Object, ByVal e As EventArgs)
        Me.BeginLoadSAW()
    End Sub


    ''' <summary>
    ''' SAWs are reset to defaults before reading so sensors missing from the reply keep default
    ''' values.
    ''' </summary>
    Protected Sub BeginLoadSAW()
        Try
            Me.DefaultInitAllSAW()
            CommFirefly.ReadAllSAW(AddressOf Me.CallbackDoneLoadSAW, AddressOf Me.CallbackFailLoadSAW)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region '/Load


End Class 'Reader

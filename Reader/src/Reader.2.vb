' Raises the Reader's notification events through protected, mostly overridable On-methods, so a
' derived class can intercept or extend a notification before subscribers see it. Most of them
' only forward their arguments. A few first update state on the Reader, such as the loaded and
' saving flags or the scanned SAW, so handlers see the new values. NotifyRemoveSAW is the public
' entry that raises the removal notification and keeps a handler's exception from reaching its
' caller.
Option Strict On
Imports SAWSensor
Imports CommGeneric.CommGeneric.Frame
Imports System.Data.SqlClient
Imports System.Timers

Partial Public Class Reader
    Implements ITransceiver


    Protected Overridable Sub OnEvtPDDMeasure(e As System.EventArgs)
        RaiseEvent EvtPDDMeasure(Me, e)
    End Sub

    ''' <summary>
    ''' These events are exposed through ITransceiver, so clients holding only the interface can
    ''' subscribe to environment, f0-shift and diagnostic notifications.
    ''' </summary>
    Public Event EvtENVMeasure As EnvMeasEvt Implements ITransceiver.EvtENVMeasure
    Protected Overridable Sub OnEvtENVMeasure(e As EnvMeasEvtArgs)
        RaiseEvent EvtENVMeasure(Me, e)
    End Sub

    Public Event Evtf0Shifted As f0ShiftedEvt Implements ITransceiver.Evtf0Shifted
    Protected Overridable Sub OnEvtf0Shifted(e As F0ShiftedEvtArgs)
        RaiseEvent Evtf0Shifted(Me, e)
    End Sub

    Public Event EvtSensorDiagnostic As SensorDiagnosticEvt Implements ITransceiver.EvtSensorDiagnostic
    Protected Overridable Sub OnSensorDiagnostic(e As SensorDiagnosticEvtArgs)
        RaiseEvent EvtSensorDiagnostic(Me, e)
    End Sub

    ''' <summary>
    ''' This overload is for callers that only have the sensor ID. It wraps the byte in new
    ''' SensorDiagnosticEvtArgs and routes through the other overload, so an override of that
    ''' overload also covers this path.
    ''' </summary>
    Protected Overridable Sub OnSensorDiagnostic(ID_ As Byte)
        OnSensorDiagnostic(New SensorDiagnosticEvtArgs With {.SAWSensorID = ID_})
    End Sub

    Protected Overridable Sub OnEvtBeginLoadSAW(e As System.EventArgs)
        RaiseEvent EvtBeginLoadSAW(Me, e)
    End Sub

    Protected Overridable Sub OnEvtSAWsLoaded(e As System.EventArgs)
        ' The flag is set before raising the event, so a handler that checks it already sees the
        ' SAWs as loaded.
        booSAWLoaded = True
        RaiseEvent EvtSAWsLoaded(Me, e)
    End Sub

    Protected Overridable Sub OnEvtSAWsSaved(e As StatusBoolEvtArgs)
        ' Saving is cleared whatever the status. The configuration is committed only on success,
        ' and before subscribers are told.
        booSaving = False
        If e.Status Then DB_GUI_SWG.DSController.DtsGUI.CommitConfigSAW()
        RaiseEvent EvtSAWsSaved(Me, e)
    End Sub

    Protected Sub OnEvtIDSAWScannedChange(e As System.EventArgs)
        ' The scanned selection is refreshed from intIDSAWScannedHTR before the event fires.
        SetSAWScanned(intIDSAWScannedHTR, Nothing)
        RaiseEvent EvtIDSAWScannedChange(Me, e)
    End Sub

    Protected Sub OnEvtSAWDiagLoopDone(e As System.EventArgs)
        RaiseEvent EvtSAWDiagLoopDone(Me, e)
    End Sub

    Protected Overridable Sub OnEvtAntPairChange(e As System.EventArgs)
        RaiseEvent EvtAntPairChange(Me, e)
    End Sub

    Protected Overridable Sub OnEvtSAWRemoved(e As SAWRemovedEvtArgs)
        RaiseEvent EvtSAWRemoved(Me, e)
    End Sub
    Public Overridable Sub NotifyRemoveSAW() Implements ITransceiver.NotifyRemoveSAW
        Dim DTSEvtArgs As New SAWRemovedEvtArgs
        ' A handler's exception goes to ErrorManager with an empty message instead of propagating
        ' to the caller.
        Try
            OnEvtSAWRemoved(DTSEvtArgs)
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Protected Sub OnEvtLocalTempChanged(e As System.EventArgs)
        RaiseEvent EvtLocalTempChanged(Me, e)
    End Sub

    Protected Overridable Sub OnEvtAlgoModeChangeDone(e As System.EventArgs)
        RaiseEvent EvtAlgoModeChangeDone(Me, e)
    End Sub

    Protected Overridable Sub OnEvtKO(e As System.EventArgs)
        RaiseEvent EvtKO(Me, e)
    End Sub

    Protected Overridable Sub OnEvtTXPowerChanged(e As System.EventArgs)
        RaiseEvent EvtTXPowerChanged(Me, e)
    End Sub

    ''' <summary>
    ''' This overload puts the done flag into SAWCommitEvtArgs.Status and raises the event directly,
    ''' so it bypasses any override of the other overload.
    ''' </summary>
    Protected Overridable Sub OnEvtCommitSAW(booDone_ As Boolean)
        RaiseEvent EvtCommitSAW(Me, New SAWCommitEvtArgs With {.Status = booDone_})
    End Sub
    Protected Overridable Sub OnEvtCommitSAW(e As SAWCommitEvtArgs)
        RaiseEvent EvtCommitSAW(Me, e)
    End Sub

    Protected Overridable Sub OnEvtSAWCommitLoaded(e As System.EventArgs)
        RaiseEvent EvtSAWCommitLoaded(Me, e)
    End Sub

    Protected Overridable Sub OnEvtCommissioningRequestFailed(e As System.EventArgs)
        RaiseEvent EvtCommissioningRequestFailed(Me, e)
    End Sub

    Protected Overridable Sub OnEvtGetSDCardParams(e As System.EventArgs)
        RaiseEvent EvtGetSDCardParams(Me, e)
    End Sub

    Protected Sub OnEvtRSSettingsChanged(e As System.EventArgs)
        RaiseEvent EvtRSSettingsChanged(Me, e)
    End Sub

    Protected Overridable Sub OnEvtBeginLoadPDDConfig(e As System.EventArgs)
        RaiseEvent EvtBeginLoadPDDConfig(Me, e)
    End Sub

    Protected Overridable Sub OnEvtPDDConfigLoaded(e As System.EventArgs)
        RaiseEvent EvtPDDConfigLoaded(Me, e)
    End Sub

    Protected Overridable Sub OnEvtPDDConfigSaved(e As StatusBoolEvtArgs)
        RaiseEvent EvtPDDConfigSaved(Me, e)
    End Sub

End Class

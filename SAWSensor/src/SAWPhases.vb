' Collects fast-algorithm outputs for two resonators by eight phases and writes them as spectrum
' rows into the SAW_PHASES table. StorePubDebug places each output in matPubsDebug, sets its bit
' in intFilledPhases, and widens the per-resonator frequency bounds and the largest point count.
' FillSAWPhasesOnDts then reads those same fields to build one row per point index. ClearPubsDebug
' restores the starting state; without it, the bounds, point count and filled mask carry over into
' the next set of outputs.
Option Strict On
Imports Core
Imports System.ComponentModel

Public Class SAWPhases

    Public Const FORMAT_COL_FREQ_NAME As String = "Rsn{0}FreqPhase{1}"
    Public Const FORMAT_COL_ORDO_NAME As String = "Rsn{0}OrdoPhase{1}"

    Protected intFilledPhases As UShort = 0US
    ''' <summary>
    ''' Indexed as (resonator, phase), while the FilledPhase indexer takes (phase, resonator).
    ''' </summary>
    Protected matPubsDebug(1, 7) As PubAlgoDebug 'Two resonators, eight phases
    ''' <summary>
    ''' Starts at the extremes so the first stored output sets each bound. Until then MinFreq
    ''' returns Single.MaxValue and MaxFreq returns Single.MinValue.
    ''' </summary>
    Protected sngTabMinFreqPerRsn() As Single = New Single() {Single.MaxValue, Single.MaxValue}
    Protected sngTabMaxFreqPerRsn() As Single = New Single() {Single.MinValue, Single.MinValue}
    Protected intMaxNbPoints As Byte = 0

    ''' <summary>
    ''' Resets every field to the same values as its initializer, dropping all stored outputs and
    ''' filled bits.
    ''' </summary>
    Public Sub ClearPubsDebug()
        Try
            intFilledPhases = 0US
            matPubsDebug = New PubAlgoDebug(1, 7) {}
            sngTabMinFreqPerRsn = New Single() {Single.MaxValue, Single.MaxValue}
            sngTabMaxFreqPerRsn = New Single() {Single.MinValue, Single.MinValue}
            intMaxNbPoints = 0
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps one fast-algorithm output at its (resonator, phase) place, marks that phase filled,
    ''' and widens the resonator's frequency bounds and the point count. A pub with a resonator
    ''' or phase index out of range is reported to ErrorManager and not kept.
    ''' </summary>
    Public Sub StorePubDebug(ByVal pub_ As PubAlgoDebug)
        Try
            matPubsDebug(pub_.ResIdx, pub_.PhIdx) = pub_
            Me(pub_.PhIdx, pub_.ResIdx) = True
            sngTabMinFreqPerRsn(pub_.ResIdx) = Math.Min(sngTabMinFreqPerRsn(pub_.ResIdx), pub_.FreqStart)
            sngTabMaxFreqPerRsn(pub_.ResIdx) = Math.Max(sngTabMaxFreqPerRsn(pub_.ResIdx), pub_.FreqStop)
            ' CByte throws OverflowException for NbPts above 255. By then the array slot, filled
            ' bit and bounds are already updated, so the pub is kept even though ErrorManager
            ' receives the error.
            intMaxNbPoints = CByte(Math.Max(intMaxNbPoints, pub_.NbPts))
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Public Function FillSAWPhasesOnDts(ByVal idPub_ As Integer, ByVal idHTR_ As Integer, ByVal idSAW_ As Byte) As Boolean
        Try

            Dim idxPhase, idxResonator As Integer

            For idxResonator = 0 To 1
                For idxPhase = 0 To 7
                    ' All 16 stored outputs write their own diagnostics for this pub before any
                    ' spectrum rows are built.
                    matPubsDebug(idxResonator, idxPhase).FillSAWPhasesDiagsOnDts(idPub_)
                Next
            Next

            ' No stored output had points, so no rows are added and the call still reports
            ' success.
            If intMaxNbPoints = 0 Then Return True

            With DB_GUI_SWG.DSController.DtsGUI.SAW_PHASES
                Dim row As DB_GUI_SWG.DS_GUI_SWG.SAW_PHASESRow
                ' Builds one row per point index up to the longest spectrum; outputs of 50 and 80
                ' points give 80 rows.
                For idx As UShort = 0 To CUShort(intMaxNbPoints - 1)
                    row = .NewSAW_PHASESRow
                    With row
                        .PubID = idPub_
                        .ID = idSAW_
                        .ValueIndex = CByte(idx)
                        .SN_HTR = idHTR_
                    End With
                    For idxResonator = 0 To 1
                        For idxPhase = 0 To 7
                            With matPubsDebug(idxResonator, idxPhase)
                                ' The frequency axis is rebuilt from start and step: FreqStart
                                ' 100, FreqStep 0.5 and idx 4 give 102.
                                row.Freq(idxResonator, idxPhase) = .FreqStart + idx * .FreqStep
                                If idx < .NbPts Then
                                    row.Ordo(idxResonator, idxPhase) = .SpectrumMag(idx)
                                Else
                                    ' Outputs shorter than the longest get UShort.MaxValue as the
                                    ' ordinate for their missing points, while their frequency
                                    ' keeps advancing by FreqStep.
                                    row.Ordo(idxResonator, idxPhase) = UShort.MaxValue
                                End If
                            End With
                        Next
                    Next
                    .AddSAW_PHASESRow(row)
                Next
            End With

            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        ' Reached only after an exception; rows added before it stay in the table.
        Return False
    End Function

    Protected Default Property FilledPhase(ByVal iPhase As Integer, ByVal iRsn As Integer) As Boolean
        Get
            ' In VB + binds tighter than <<, so the bit index is iPhase + 8*iRsn. Resonator 1,
            ' phase 3 is bit 11, and resonator 0 uses bits 0 to 7. The setter only ever sets bits,
            ' ignoring a False value.
            Return (intFilledPhases And (1 << (iPhase) + iRsn * 8)) <> 0
        End Get
        Set(ByVal value As Boolean)
            intFilledPhases = CUShort(intFilledPhases Or (1 << (iPhase) + iRsn * 8))
        End Set
    End Property

    Public ReadOnly Property PhasesCompleted As Boolean
        Get
            ' True once all 16 bits are set, meaning every (resonator, phase) slot has received an
            ' output since the last clear.
            Return intFilledPhases = 65535
        End Get
    End Property

    Public ReadOnly Property MinFreq As Single
        Get
            Return Math.Min(sngTabMinFreqPerRsn(0), sngTabMinFreqPerRsn(1))
        End Get
    End Property

    Public ReadOnly Property MinFreqPerRsn(ByVal iRsn_ As Integer) As Single
        Get
            ' Abs then Mod 2 folds any index to 0 or 1, so -3 reads resonator 1 and 2 reads
            ' resonator 0. Integer.MinValue makes Math.Abs throw OverflowException.
            Return sngTabMinFreqPerRsn(Math.Abs(iRsn_) Mod 2)
        End Get
    End Property

    Public ReadOnly Property MaxFreqPerRsn(ByVal iRsn_ As Integer) As Single
        Get
            Return sngTabMaxFreqPerRsn(Math.Abs(iRsn_) Mod 2)
        End Get
    End Property

    Public ReadOnly Property MaxFreq As Single
        Get
            Return Math.Max(sngTabMaxFreqPerRsn(0), sngTabMaxFreqPerRsn(1))
        End Get
    End Property

    Public ReadOnly Property MaxNbPoints As Integer
        Get
            Return intMaxNbPoints
        End Get
    End Property
End Class

' Holds the fast-algorithm result for one resonator and phase and copies it as a new row into the
' SAW_PHASES_DIAGS table of the shared GUI dataset. The result code is stored as an enum in
' ResultEnm, which the JSON serializer skips, and Result carries it as text. ResonatorIDX,
' PhaseDataIDX and NbPoints read and write the same storage as ResIdx, PhIdx and NbPts.
' FillSAWPhasesDiagsOnDts reads the current property values, so they must be set before it is
' called; for resonator 0 it also pushes the temperature into the SAW_DIAGNOSTIC table.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports DB_GUI_SWG

<Serializable()>
Public Class PubAlgoDebug

    ''' <summary>
    ''' Byte-backed, so FOUND is 0 and the other members follow in order up to NOT_FOUND at 6.
    ''' </summary>
    Public Enum SVC_FAST_ALGO_RES_RESULT As Byte

        FOUND

        SATURATION

        NO_POWER

        ''' <summary>
        ''' Low amplitude in decibel.
        ''' </summary>
        PEAK_DB

        ERROR_MMFR

        ERROR_FREQ

        ''' <summary>
        ''' Default of ResultEnm and the fallback when Result is given text that does not parse.
        ''' </summary>
        NOT_FOUND

    End Enum


#Region "Method"

    Public Sub FillSAWPhasesDiagsOnDts(ByVal idPub_ As Integer)
        Try
            With DSController.DtsGUI
                Dim objPubAlgo As DB_GUI_SWG.DS_GUI_SWG.SAW_PHASES_DIAGSDataTable
                Dim dtrPubAlgo As DB_GUI_SWG.DS_GUI_SWG.SAW_PHASES_DIAGSRow

                objPubAlgo = .SAW_PHASES_DIAGS
                ' The new row is detached and has the table's schema; it joins the table only at
                ' the Add call below.
                dtrPubAlgo = objPubAlgo.NewSAW_PHASES_DIAGSRow()
                With dtrPubAlgo
                    .PubID = idPub_
                    ' CByte throws OverflowException when ResIdx is outside 0 to 255; the catch
                    ' then reports it and the row is never added, because the Add call comes
                    ' later.
                    .ResonatorIDX = CByte(Me.ResIdx)
                    .PhaseDataIDX = CByte(Me.PhIdx)
                    ' Stored as the enum name, for example "FOUND", not as its byte value.
                    .Result = Me.Result
                    .Offset = Me.Offset
                    .PowerTX = Me.PowerTX
                    .MagDbmDiff = Me.MagDbmDiff
                    .Mag = Me.Mag
                    .Freq = Me.Freq
                    .MMFR = Me.MMFR
                    .Temp = Me.Temp
                    .PathLoss = Me.PathLoss
                End With
                objPubAlgo.AddSAW_PHASES_DIAGSRow(dtrPubAlgo)

                ' Only the first resonator reports its temperature, with the phase index shifted
                ' by one, so PhIdx 2 passes phase 3. If Temp was never set it passes NaN.
                If Me.ResIdx = CByte(0) Then .SAW_DIAGNOSTIC.SetDiagPhaseTemp(idPub_, CByte(Me.PhIdx + 1), Me.Temp)

            End With
        Catch ex_ As Exception
            ' The exception is not rethrown, so the caller cannot tell whether the row was added.
            Core.ErrorManager.ProcessError(ex_, "")
        End Try
    End Sub

#End Region

#Region "Properties"

    <Description("Get or set the identifier of the resonator concerned.")>
    Public Property ResonatorIDX As Integer
        Get
            Return Me.ResIdx
        End Get
        Set(value As Integer)
            Me.ResIdx = value
        End Set
    End Property

    <Description("Get or set the identifier of the phase concerned.")>
    Public Property PhaseDataIDX As Integer
        Get
            Return Me.PhIdx
        End Get
        Set(value As Integer)
            Me.PhIdx = value
        End Set
    End Property

    <Description("Number of points in the graph.")> _
    Public Property NbPoints As Integer
        Get
            Return Me.NbPts
        End Get
        Set(value As Integer)
            Me.NbPts = value
        End Set
    End Property

    ''' <summary>
    ''' The storage that FillSAWPhasesDiagsOnDts reads; ResonatorIDX is only another name for it.
    ''' </summary>
    <Description("Get or set the identifier of the resonator concerned.")>
    Public Property ResIdx As Integer = 0

    <Description("Get or set the identifier of the phase concerned.")>
    Public Property PhIdx As Integer = 0

    <Description("Number of points in the graph.")>
    Public Property NbPts As Integer = 0

#End Region

#Region "Serializable properties"

    <Description("Get or set the result in string form.")>
    Public Property Result As String
        Get
            Return Me.ResultEnm.ToString()
        End Get
        Set(value As String)
            ' When parsing fails, ResultEnm becomes NOT_FOUND.
            Dim parsed As SVC_FAST_ALGO_RES_RESULT
            ' Enum.TryParse is case-sensitive here, so "found" falls back to NOT_FOUND, while a
            ' numeric text such as "2" parses to SATURATION.
            If [Enum].TryParse([value], parsed) Then Me.ResultEnm = parsed Else Me.ResultEnm = SVC_FAST_ALGO_RES_RESULT.NOT_FOUND
        End Set
    End Property

    <Description("Start frequency of the graph: the ordinate of the first point Of the graph.")> _
    Public Property FreqStart As Single

    <Description("Start frequency of the graph: the ordinate of the first point Of the graph.")> _
    Public Property FreqStop As Single

    <Description("Difference between 2 ordinates of the graph.")>
    Public Property FreqStep As Single

    <Description("Get or set the offset value.")>
    Public Property Offset As Integer

    <Description("Get or set the Power Tx value.")>
    Public Property PowerTX As Integer

    <Description("Get or set 'MagDbmDiff' value.")>
    Public Property MagDbmDiff As Double

    <Description("Get or set the magnitude value.")>
    Public Property Mag As Integer

    <Description("Get or set frequency value.")>
    Public Property Freq As Double

    <Description("Get or set MMFR value (quality factor).")>
    Public Property MMFR As Double

    <Description("Get or set the array of abscissa values " & ChrW(&H200B) & ChrW(&H200B) & "of the points.")>
    Public Property SpectrumMag As UInt16()

    <Description("Get or set the estimated temperature for the concerned resonator.")>
    Public Property Temp As Double = Double.NaN

    <Description("Get or set the path loss for the concerend resonator.")>
    Public Property PathLoss As Double = Double.NaN

#End Region

#Region "Aside exchange format properties"

    ''' <summary>
    ''' Ignored by JavaScriptSerializer; the Result text property carries this value in JSON.
    ''' </summary>
    <Description("Get or set the result in enumerated form."), ScriptIgnore()>
    Public Property ResultEnm As SVC_FAST_ALGO_RES_RESULT = SVC_FAST_ALGO_RES_RESULT.NOT_FOUND

#End Region


End Class

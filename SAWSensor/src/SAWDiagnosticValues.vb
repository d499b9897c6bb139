' Holds the diagnostic result of one SAW sensor publication, backed by a row of the SAW_DIAGNOSTIC
' table that the constructor creates detached. ID, Measure and the result code write directly into
' that row, while the per-resonator diagnostics stay in a list. FillSAWDiagsOnDts copies the list
' values into the per-resonator columns, stamps the heater serial number, arrival date and local
' temperature, and adds the row to the table. When the phases passed in are complete, it also
' records the frequency range of each resonator and lets the phases fill their own rows. Complete
' and ValidMeasure decide whether the measure and every resonator entry have been filled.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports DB_GUI_SWG

<Serializable()>
Public Class SAWDiagnosticValues
    Implements Core.IIdentification


    Public Enum SAWDiagnosticResult As Byte

        ''' <summary>
        ''' Resonators found.
        ''' </summary>
        FOUND = 0

        ''' <summary>
        ''' No resonator found (Less phases...).
        ''' </summary>
        ISSUE

        ''' <summary>
        ''' Saturation
        ''' </summary>
        SATURATION

        ''' <summary>
        ''' NO power transmittion
        ''' </summary>
        NO_POWER

        ''' <summary>
        ''' Error during the standard déviation computations.
        ''' </summary>
        ERROR_SD

        ''' <summary>
        ''' Detection of 2 table with the same phase.
        ''' </summary>
        ERROR_DETECTION_SAME_PHASE

        ''' <summary>
        ''' Temperature reference is null.
        ''' </summary>
        ERROR_REF_TEMPERATURE

        ''' <summary>
        ''' Undefined result.
        ''' </summary>
        UNDEFINED

        ''' <summary>
        ''' Temperature found by the MSE selection, outside the specifications: the measure is
        ''' still valid.
        ''' </summary>
        MseSelectionTemperatureOutsideSpecs

        ''' <summary>
        ''' Not a result: filter value that lets every result through.
        ''' </summary>
        _ALL = &HFF

    End Enum


    Public Const NB_MIN_PURGE As Integer = 200
    Public Const NB_PURGE As Integer = 100


#Region "Private variables"

    ''' <summary>
    ''' GS list containing the resonators diagnostic values.
    ''' </summary>
    Protected lstRsnDiag As New List(Of ResonatorDiagnostic)

    ''' <summary>
    ''' Variable containing 'ID' property.
    ''' </summary>
    Protected intID As Byte = 0

    ''' <summary>
    ''' Variable containing the result code.
    ''' </summary>
    Protected enmResult As SAWDiagnosticValues.SAWDiagnosticResult = SAWDiagnosticResult.UNDEFINED

    ''' <summary>
    ''' Object PHACES variable.
    ''' </summary>
    Protected objPhases As SAWPhases = Nothing

    ''' <summary>
    ''' Row of diag in the table 'SAW_DIAGNOSTIC' : see InitDtr function.
    ''' </summary>
    Protected dtrDiags As DB_GUI_SWG.DS_GUI_SWG.SAW_DIAGNOSTICRow = Nothing

#End Region

#Region "Construction/destruction"

    Public Sub New()
        ' MinValue stands for an arrival date that has not yet been set.
        Me.DateArrival = DateTime.MinValue
        Me.InitDtr()
    End Sub

    ''' <summary>
    ''' Clone
    ''' </summary>
    ''' <param name="diags_">Recopy source data </param>
    Public Sub Clone(ByVal diags_ As SAWDiagnosticValues)
        Try
            With diags_
                ' Copies only from a source whose row has been added to a table, that is after its
                ' FillSAWDiagsOnDts; otherwise this object is left unchanged.
                If (diags_ IsNot Nothing) AndAlso (.dtrDiags IsNot Nothing) AndAlso (.dtrDiags.RowState <> DataRowState.Detached) Then
                    Me.ID = .ID
                    Me.ResultEnm = .ResultEnm
                    Me.Measure = .Measure
                    Me.Resonator = .Resonator
                    Me.dtrDiags = .dtrDiags
                End If
            End With
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "Private methods"

    Protected Sub InitDtr()
        Try
            Me.dtrDiags = DSController.DtsGUI.SAW_DIAGNOSTIC.NewSAW_DIAGNOSTICRow()
            ' With Measure null, the typed getter throws, the Measure property returns NaN, and
            ' ValidMeasure stays false until a value is set.
            Me.dtrDiags.SetMeasureNull()
        Catch ex_ As Exception
            Core.ErrorManager.ProcessError(ex_, "")
        End Try
    End Sub


    ''' <summary>
    ''' Propagate result datas to the ResonatorDiagnostic objects and to the 'SAW_DIAGNOSTIC' row (columns per resonator).
    ''' </summary>
    Protected Overridable Sub ReportRsnData()

        Dim rsnDiag As ResonatorDiagnostic
        ' Starts at 1, so the first list entry gets ResonatorID 1 and fills the Rsn0 columns, and
        ' every later entry writes the Rsn1 columns.
        Dim sngRsnIDX As Byte = CByte(1)

        Try

            For Each rsnDiag In lstRsnDiag

                With rsnDiag
                    ' PubID comes from the diagnostic row, so it must already be set there for the
                    ' resonators to get it.
                    .PubID = Me.dtrDiags.PubID
                    .SAWSensorID = ID
                    .ResonatorID = sngRsnIDX
                    If sngRsnIDX = CByte(1) Then
                        dtrDiags.Rsn0FrequencyStDev = .FrequencyStDev
                        dtrDiags.Rsn0MMFRMean = .MMFRMean
                        dtrDiags.Rsn0NbPhasesDetected = .NbPhasesDetected
                        dtrDiags.Rsn0PhaseSelected = .PhaseSelected
                        dtrDiags.Rsn0PowerTx = .PowerTx
                        dtrDiags.Rsn0f0 = .F0
                    Else
                        dtrDiags.Rsn1FrequencyStDev = .FrequencyStDev
                        dtrDiags.Rsn1MMFRMean = .MMFRMean
                        dtrDiags.Rsn1NbPhasesDetected = .NbPhasesDetected
                        dtrDiags.Rsn1PhaseSelected = .PhaseSelected
                        dtrDiags.Rsn1PowerTx = .PowerTx
                        dtrDiags.Rsn1f0 = .F0
                    End If
                End With

                sngRsnIDX += 1
            Next

        Catch ex_ As Exception
            Core.ErrorManager.ProcessError(ex_, "")
        End Try
    End Sub

#End Region

#Region "Public methods"

    ''' <summary>
    ''' Method to fill the diagnostic values on DTS.
    ''' </summary>
    Public Sub FillSAWDiagsOnDts(ByVal snHTR_ As Integer, ByVal phases_ As SAWPhases, ByVal localTemp_ As Single)
        Try
            ' Runs before the Add call, so the row joins the table with its per-resonator columns
            ' already filled.
            Me.ReportRsnData()
            With Me.dtrDiags
                .SN_HTR = snHTR_
                .DateArrival = Me.DateArrival
                .LocalTemp = localTemp_
                ' The typed Add puts the row into the table; a row that has already been added
                ' cannot be added a second time.
                DSController.DtsGUI.SAW_DIAGNOSTIC.AddSAW_DIAGNOSTICRow(Me.dtrDiags)
            End With
            If phases_ IsNot Nothing AndAlso phases_.PhasesCompleted Then
                Me.objPhases = phases_
                ' These columns are written after the Add call, into the row that is now in the
                ' table.
                Me.dtrDiags.Rsn0MinFreq = Me.objPhases.MinFreqPerRsn(CByte(0))
                Me.dtrDiags.Rsn0MaxFreq = Me.objPhases.MaxFreqPerRsn(CByte(0))
                Me.dtrDiags.Rsn1MinFreq = Me.objPhases.MinFreqPerRsn(CByte(1))
                Me.dtrDiags.Rsn1MaxFreq = Me.objPhases.MaxFreqPerRsn(CByte(1))

                ' The phases use the same PubID, heater serial number and sensor ID as this
                ' diagnostic row.
                Me.objPhases.FillSAWPhasesOnDts(Me.dtrDiags.PubID, snHTR_, ID)
            End If
        Catch ex_ As Exception
            Core.ErrorManager.ProcessError(ex_, "")
        End Try
    End Sub


#End Region

#Region "Exchange format properties"

    Public Property [ID] As Byte Implements Core.IIdentification.ID
        Get
            Try
                ' Any failure, such as a null column, is swallowed and the getter returns 0.
                Return Me.dtrDiags.ID
            Catch
            End Try
            Return 0
        End Get
        Set(value As Byte)
            Try
                Me.dtrDiags.ID = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set the diagnostic result in string form for JSon serialization.")>
    Public Property Result As String
        Get
            Return ResultEnm.ToString()
        End Get
        Set(value As String)
            ' VB passes the property ByRef through a temporary and writes it back, so both the
            ' parsed value and the UNDEFINED fallback go through the ResultEnm setter and update
            ' the row.
            If Not [Enum].TryParse([value], Me.ResultEnm) Then
                Me.ResultEnm = SAWDiagnosticResult.UNDEFINED
            End If
        End Set
    End Property


    <Description("Get or set the measurement in sensor diagnostic.")>
    Public Property Measure As Double
        Get
            Try
                Return Me.dtrDiags.Measure
            Catch
            End Try
            Return Double.NaN
        End Get
        Set(value As Double)
            Try
                Me.dtrDiags.Measure = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set the array of resonator diagnostic values.")>
    Public Property Resonator As ResonatorDiagnostic()
        Get
            ' Returns a new array on each call; replacing its elements does not change the list,
            ' but the ResonatorDiagnostic objects in it are shared.
            Return lstRsnDiag.ToArray()
        End Get
        Set(value As ResonatorDiagnostic())
            ' Setting Nothing leaves the list empty rather than failing.
            lstRsnDiag.Clear()
            If (value IsNot Nothing) Then
                lstRsnDiag.AddRange(value)
            End If
        End Set
    End Property

#End Region

#Region "Aside exchange format properties"


    <Description("Get the diagnostic result in enumerated form."), ScriptIgnore()>
    Public Property ResultEnm As SAWDiagnosticResult
        Get
            Return enmResult
        End Get
        Set(value As SAWDiagnosticResult)
            enmResult = value
            Try
                ' The row stores the byte code, for example UNDEFINED as 7 and _ALL as 255.
                dtrDiags.Result = CByte(enmResult)
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try
        End Set
    End Property

    <Description("Get or set the ID of this publication."), ScriptIgnore()>
    Public ReadOnly Property [PubID] As Integer
        Get
            Try
                Return Me.dtrDiags.PubID
            Catch
            End Try
            Return 0
        End Get
    End Property

    <Description("Get a value indicating if all JSon properties are filled."), ScriptIgnore()>
    Public Overridable ReadOnly Property Complete As Boolean
        Get
            Dim rsDg As ResonatorDiagnostic = Nothing
            Try

                ' A null measure reads as NaN, so Complete is false until Measure is set.
                If Not Me.ValidMeasure Then Return False

                ' An empty resonator list passes this loop, so only the measure then decides the
                ' result.
                For Each rsDg In Me.lstRsnDiag
                    If Not rsDg.Complete Then Return False
                Next
                Return True
            Catch ex_ As Exception
                Core.ErrorManager.ProcessError(ex_, "")
            End Try
            Return False
        End Get
    End Property

    <Description("Get a value indicating if the meaasure is valid."), ScriptIgnore()>
    Public ReadOnly Property ValidMeasure() As Boolean
        Get
            ' Rejects the Integer.MinValue sentinel, NaN and both infinities.
            Return Me.Measure <> Integer.MinValue AndAlso Not Double.IsNaN(Me.Measure) AndAlso Not Double.IsInfinity(Me.Measure)
        End Get
    End Property

    <Description("Get or set the date of arrival of publication."), ScriptIgnore()>
    Public Property DateArrival As DateTime

    <Description("Get the phases of the diagnostic."), ScriptIgnore()>
    Public ReadOnly Property Phases As SAWPhases
        Get
            Return Me.objPhases
        End Get
    End Property

    <Description("Get the selected phase for this diagnostic."), ScriptIgnore()>
    Public ReadOnly Property SelectedPhase() As Byte
        Get
            Try
                ' Takes the phase number of the first resonator entry only.
                If Me.lstRsnDiag.Count > 0 Then Return Me.lstRsnDiag.Item(0).NumPhase
            Catch
            End Try
            ' 8 is returned when the list is empty or reading the entry fails.
            Return CByte(&H8)
        End Get
    End Property

#End Region

End Class

Imports SAWSensor
Imports System.Web.Script.Serialization
Imports Core
Imports CommGeneric
Imports System.ComponentModel

''' <summary>
''' View class for ambient
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class PubMeasEnv
    ''' <summary>
    ''' The ambient measurement
    ''' </summary>
    ''' <remarks></remarks>
    Protected dtrEnvMeas As DB_GUI_SWG.DS_GUI_SWG.ENV_MEASURESRow = Nothing

    ''' <summary>
    ''' New instance
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        'Create tuple
        Call Me.CreateTuple()
    End Sub

    ''' <summary>
    ''' Create a tuple for the table
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub CreateTuple()
        ' One detached row is made per instance, and it joins ENV_MEASURES only in AddToTable.
        Try
            'Instanciate a tuple
            Me.dtrEnvMeas = DB_GUI_SWG.DSController.DtsGUI.ENV_MEASURES.NewENV_MEASURESRow
        Catch objException As Exception
            'Error management
            Core.ErrorManager.ProcessError(objException, "")
        End Try
    End Sub

    ''' <summary>
    ''' Add a tuple to a datable
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AddToTable()
        ' There is no duplicate check, so each call adds this row. Calling it twice on one
        ' instance makes the second add throw, and the error is reported. ID is an automatic
        ' property and is never stored in the row.
        Try
            'Add to the table
            DB_GUI_SWG.DSController.DtsGUI.ENV_MEASURES.AddENV_MEASURESRow(Me.dtrEnvMeas)
        Catch objException As Exception
            'Error management
            Core.ErrorManager.ProcessError(objException, "")
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the ambient sensor ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the ambient sensor ID.")> _
    Public Property ID() As Byte

    ''' <summary>
    ''' Get or set the ambient temperature
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the ambient temperature.")> _
    Public Property Temp() As Single
        Get
            Try
                ' A null column or a missing row yields NaN rather than 0. This lets an
                ' unmeasured value be told apart from a zero reading.
                If Me.dtrEnvMeas.IsTempNull() = False Then Return Me.dtrEnvMeas.Temp
            Catch
            End Try

            Return Single.NaN
        End Get
        Set(ByVal value As Single)
            Try
                Me.dtrEnvMeas.Temp = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the ambient humidity
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the ambient humidity.")> _
    Public Property Hum() As Single
        Get
            Try
                ' A null humidity column or a missing row yields NaN, as for Temp.
                If Me.dtrEnvMeas.IsHumNull() = False Then Return Me.dtrEnvMeas.Hum
            Catch
            End Try

            Return Single.NaN
        End Get
        Set(ByVal value As Single)
            Try
                Me.dtrEnvMeas.Hum = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the dew point value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the dew point value.")> _
    Public Property Dew() As Single
        Get
            Try
                ' A null dew point column or a missing row yields NaN, as for Temp.
                If Me.dtrEnvMeas.IsDewNull() = False Then Return Me.dtrEnvMeas.Dew
            Catch
            End Try

            Return Single.NaN
        End Get
        Set(ByVal value As Single)
            Try
                Me.dtrEnvMeas.Dew = value
            Catch
            End Try
        End Set
    End Property

End Class

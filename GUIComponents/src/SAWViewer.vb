''' <summary>
''' Base of the views of one SAW sensor's diagnostics (WorkPtsCharts, WorkPtsMeasHist): the sensor
''' shown (SelectedSAWID) and the diagnostic publication shown (SelectedPubID).
''' </summary>
Public Class SAWViewer
    Inherits BasePageForHTR

    ''' <summary>
    ''' ID of the SAW sensor shown.
    ''' </summary>
    Protected idSAW As Integer = 0

    ''' <summary>
    ''' ID of the publication shown; -1 when none.
    ''' </summary>
    Protected Property idPub As Integer = -1

    ''' <summary>
    ''' Get or set the SAW sensor shown. Setting it filters the view on that sensor.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property SelectedSAWID As Byte
        Get
            Return CByte(idSAW)
        End Get
        Set(value As Byte)
            idSAW = value
            UpdateFilter()
        End Set
    End Property

    ''' <summary>
    ''' Get or set the publication shown.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property SelectedPubID As Integer
        Get
            Return idPub
        End Get
        Set(value As Integer)
            UpdatePubID(value)
        End Set
    End Property

    ''' <summary>
    ''' Filter the view on the sensor and the publication shown.
    ''' </summary>
    ''' <returns>True if the filters were updated.</returns>
    Protected Overridable Function UpdateFilter() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Show another publication.
    ''' </summary>
    Protected Overridable Sub UpdatePubID(ByVal idPub_ As Integer)
        idPub = idPub_
        UpdateFilter()
    End Sub

End Class

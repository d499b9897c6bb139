' Lists transceivers in a grid bound through BscHTR and reports the chosen one to listeners. A
' selection change and newly added rows both read the grid's current row, store its bound HTR02
' object in ObjHTR and raise EvtHTRSelectedChange. A cell double-click raises EvtHTROpened. The
' label text is set on load, after base loading.
Imports Reader
Imports DB_GUI_SWG.DS_GUI_SWG
Imports System.ComponentModel

Public Class HTRDisc
    Inherits BasePageForHTR


    Protected booShowAvailable As Boolean = False
#Region "Properties"
    <Description("Get or set a value indicating if only available reader must be shown."),
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ShowAvailable As Boolean
        Get
            Return booShowAvailable
        End Get
        Set(value As Boolean)
            booShowAvailable = value

            If booShowAvailable Then
                ' The binding source applies this filter, so the grid shows only rows whose socket
                ' state is DISCONNECTED.
                BscHTR.Filter = "SocketClientConnectState = 'DISCONNECTED'"
            Else
                ' An empty filter shows every row again.
                BscHTR.Filter = String.Empty
            End If
        End Set
    End Property

#End Region

    Public Event EvtHTRSelectedChange As EventHandler
    Public Event EvtHTROpened As EventHandler

    Protected Sub OnEvtHTRSelectedChange(e As EventArgs)
        RaiseEvent EvtHTRSelectedChange(Me, e)
    End Sub

    Protected Sub OnEvtHTROpened(e As EventArgs)
      
        RaiseEvent EvtHTROpened(Me, e)
    End Sub

    ''' <summary>
    ''' Always reports success without using the reader passed in.
    ''' </summary>
    Protected Friend Overrides Function InitHTR(htr_ As Reader.HTR02) As Boolean
        Return True

    End Function

    Protected Friend Overrides Sub InitTexts()
        Try
            LblTrans.Text = GUIController.Texts.CMP_DISC_LBLTRANSCEIVERS
        Catch ex As Exception
            ' Exceptions go to the error manager instead of propagating out of loading.
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        InitTexts()

    End Sub

    Protected Sub NotifyHTRSelection()
        Try
            If DgvTransceivers.CurrentRow Is Nothing Then
                ' With no current row, for example an empty grid, ObjHTR keeps its old value and
                ' no event is raised.
                Return
            End If
            'Get the new selected HTR
            ObjHTR = DirectCast(DirectCast(DirectCast(DgvTransceivers.CurrentRow.DataBoundItem, DataRowView).Row, HTRRow).BindObject, Reader.HTR02)

            ' Raised only when the row carries a bound reader object.
            If ObjHTR IsNot Nothing Then
                OnEvtHTRSelectedChange(New EventArgs)
            End If
                

        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub


    Private Sub DgvTransceivers_SelectionChanged(sender As Object, e As EventArgs) Handles DgvTransceivers.SelectionChanged
        NotifyHTRSelection()
    End Sub

    Private Sub DgvTransceivers_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DgvTransceivers.CellMouseDoubleClick
        ' The mouse arguments are passed through as the event arguments.
        OnEvtHTROpened(e)
        
    End Sub

    Private Sub DgvTransceivers_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvTransceivers.DataError
        Core.ErrorManager.ErrorGrid(sender, e, Nothing, False)

    End Sub

    Private Sub DgvTransceivers_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DgvTransceivers.RowsAdded

        ' Re-reads the current row after rows are added, so ObjHTR follows whichever row the grid
        ' makes current.
        NotifyHTRSelection()

    End Sub

End Class

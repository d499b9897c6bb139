Imports System.ComponentModel

Imports Core
Imports Reader
Imports GUIController
Imports SAWSensor

Public Class HTRBasePage
    Inherits BasePageForHTR

    'Variables d'instances
    Protected booSAWLoaded As Boolean = False
    Protected booActivated As Boolean = False

#Region " Implémentation des membres "
    ''' <summary>
    ''' Initialize the HTR and load it.
    ''' </summary>
    ''' <param name="htr_">HTR to bind with.</param>
    Protected Friend Overrides Function InitHTR(ByVal htr_ As Reader.HTR02) As Boolean
        'Fermeture lecteur si besoin
        Call CloseHTR()

        'Initialisation textes
        Call InitTexts()

        'Paramétrage lecteur
        Return FastInitHTR(htr_) AndAlso ObjHTR.ConnectToEthernetSocket()
    End Function

    ''' <summary>
    ''' Fast initialize the HTR which means the connection doesn't reload.
    ''' </summary>
    ''' <param name="htr_">HTR to bind with.</param>
    Protected Friend Overridable Function FastInitHTR(ByVal htr_ As Reader.HTR02) As Boolean
        ' Returning False here makes InitHTR skip ConnectToEthernetSocket.
        If htr_ Is Nothing Then Return False

        ObjHTR = htr_
        ' The loaded state is read from the reader, so a page bound after EvtSAWsLoaded has fired
        ' still shows the sensors.
        booSAWLoaded = ObjHTR.SAWLoaded

        'Affichage propriétés SAW si déjà chargés
        If booSAWLoaded Then Call GraphicLoadSAW()
        Return True
    End Function

    ''' <summary>
    ''' Do not close the connection with the HTR.
    ''' </summary>
    Protected Friend Overridable Sub PreClose()
        ' Only the page state is cleared here; the reader link stays open.
        Activated = False
    End Sub

    ''' <summary>
    ''' Ferme la connexion avec le lecteur si nécessaire.
    ''' </summary>
    Protected Friend Overridable Sub CloseHTR()
        'Clean HMI
        Call PreClose()

        'Ressources rendues
        booSAWLoaded = False
        ' ObjHTR handles events through Handles clauses, so setting it to Nothing also stops this
        ' page from receiving reader events.
        If ObjHTR Is Nothing = False Then
            ObjHTR.CloseConnection()
            ObjHTR = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Update the display once the SAW sensors are loaded and switch the HTR to the mode of the page.
    ''' </summary>
    Protected Overridable Sub GraphicLoadSAW()
        'Pour affichage unité température
        Call UpdateTempUnit()

        Try
            ' When the reader is already in the page's mode, the page is ready now. Otherwise the
            ' wait cursor stays until EvtAlgoModeChangeDone sets Activated to True, and Activation
            ' restores the cursor.
            If ObjHTR.CurrentAlgoMode = HTRMode Then
                Activated = True
            Else
                Cursor = Cursors.WaitCursor
                ObjHTR.CurrentAlgoMode = HTRMode
            End If
        Catch ex As Exception
            Call ErrorManager.ProcessError(ex, "")
            ' On failure the mode-change event may never arrive, so the wait cursor is dropped
            ' here.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Close connection and go back to MainContainerBasePage.
    ''' </summary>
    Protected Friend Overridable Sub ComeBackHome()
        'Ferme le lecteur 
        Call CloseHTR()
        Activated = False

        'Remontée de l'evt pour retour vers page parent
        Call OnEvtComeBack(New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Change the status of the HTR02 current connection.
    ''' </summary>
    ''' <param name="booActivated_">Status to save.</param>
    ''' <remarks>When set to True, the Activated property is also set to True.</remarks>
    Protected Overridable Sub Activation(ByVal booActivated_ As Boolean)
        ' The flag is stored before the reader check, so Activated reflects the requested value
        ' even with no reader bound.
        Me.booActivated = booActivated_

        Try
            If ObjHTR Is Nothing Then Exit Sub

            If booActivated Then
                ' Only the ready path resets the cursor; the wait path leaves any wait cursor in
                ' place.
                Me.Cursor = DefaultCursor
                SetCommStatus(String.Format(FormatStatusReady, ObjHTR.ProductString, ObjHTR.SNMain10Chars), My.Settings.FormForeColor, My.Resources.Transceiver16, 255, StatusType.INFO)
            Else
                SetCommStatus(StatusWait, My.Settings.WarnCol, My.Resources.Processing16, 255, StatusType.INFO)
            End If
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    '***************************************************************
    Public Event EvtComeBack As EventHandler

    Protected Overridable Sub OnEvtComeBack(ByVal e As System.EventArgs)
        RaiseEvent EvtComeBack(Me, e)
    End Sub
    '***************************************************************
#End Region

#Region " Réponse aux evts HTR "
    ''' <summary>
    ''' The SAW sensor is loaded in the HTR or is unpluged.
    ''' </summary>
    ''' <param name="sender">Object that sent the evt.</param>
    ''' <param name="e">Arguments of the evt.</param>
    Protected Overridable Sub ObjHTR_EvtSAWsLoaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtSAWsLoaded
        ' EvtSAWsLoaded can come more than once; this guard keeps GraphicLoadSAW to one run until
        ' CloseHTR resets booSAWLoaded.
        If booSAWLoaded = True Then Exit Sub

        booSAWLoaded = True
        Call GraphicLoadSAW()
    End Sub

    ''' <summary>
    ''' The AlgoMode has changed.
    ''' </summary>
    ''' <param name="sender">Object that sent the evt.</param>
    ''' <param name="e">Arguments of the evt.</param>
    Protected Overridable Sub ObjHTR_EvtAlgoModeChangeDone(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtAlgoModeChangeDone
        ' The reader may have been released before this event arrives; without one, or in another
        ' mode, the page stays inactive.
        Activated = (ObjHTR IsNot Nothing) AndAlso (ObjHTR.CurrentAlgoMode = HTRMode)
    End Sub

    ''' <summary>
    ''' HTR02 fail.
    ''' </summary>
    ''' <param name="sender">Object that sent the evt.</param>
    ''' <param name="e">Arguments of the evt.</param>
    ''' <remarks>Go back to the parent page.</remarks>
    Protected Overridable Sub ObjHTR_EvtKO(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtKO
        'Si c'est une notification CrazyClicker, on la traite
        Try
            ' Only the exact CrazyClickerEvtArgs type is handled here; a derived args type falls
            ' through to the plain return home. The empty Catch lets ComeBackHome run whatever
            ' happens in this block.
            If e.GetType.Equals(GetType(Reader.CrazyClickerEvtArgs)) Then
                Dim argsOnly As Reader.CrazyClickerEvtArgs = DirectCast(e, CrazyClickerEvtArgs)

                ' A child page that already dealt with the notification sets Managed, so the
                ' message box appears only once. Setting the flag first keeps later handlers from
                ' showing it again.
                If argsOnly.Managed = False Then
                    'On vient ici, forcément que si on n'a pas été pris en compte par une page éventuellement enfant.
                    'Dans ce cas, seule la page d'encodage serait concerné. On met donc un message standard pour toutes les autres pages.
                    argsOnly.Managed = True
                    MessageBox.Show(Texts.CMP_PAGE_BODY_MSG_CRAZY_CLICKER, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch
        End Try

        'Retour en arrière
        Call ComeBackHome()
    End Sub

    ''' <summary>
    ''' The HTR02 is not connected anymore.
    ''' </summary>
    ''' <param name="sender">Object that sent the evt.</param>
    ''' <param name="e">Arguments of the evt.</param>
    ''' <remarks>Go back to the parent page.</remarks>
    Protected Overridable Sub ObjHTR_EvtDisconnected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtDisconnected
        ' The status text reads the reader's name before ObjHTR is cleared. Clearing it before
        ' ComeBackHome makes CloseHTR skip CloseConnection on a reader that is already gone.
        Try
            'Affichage actu status
            Dim strStatus As String = String.Format(Texts.CMP_PAGE_FMT_DISCONNECT, ObjHTR.ProductString, ObjHTR.SNMain10Chars)
            SetCommStatus(strStatus, My.Settings.ErrorCol, My.Resources.Warning16, 255, StatusType.INFO)

            'HTR02 de plus connectée
            ObjHTR = Nothing

            'Retour en arrière
            Call ComeBackHome()
        Catch ex As Exception
            Call ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region

#Region " Propriétés "
    ''' <summary>
    ''' Get or set a value indicating if the page is activated (ready to be used)
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Description("Get or set a value indicating if the page is activated (ready to be used)")> _
    Public Property Activated() As Boolean
        Get
            Return booActivated
        End Get
        Set(ByVal value As Boolean)
            ' Every set goes through Activation, so the status bar refreshes even when the value
            ' does not change.
            Activation(value)
        End Set
    End Property

    ''' <summary>
    ''' Get the mode in which the HTR must be in order to use the features of the page.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Description("Get the mode in which the HTR must be in order to use the features of the page.")> _
    Protected Friend Overridable ReadOnly Property HTRMode() As SAWSensor.AlgoMode
        Get
            ' Derived pages override this to ask for another mode; GraphicLoadSAW switches the
            ' reader to it.
            Return AlgoMode.OperationnalMode
        End Get
    End Property

    ''' <summary>
    ''' Get the string to format with reader's name and to show when page is ready.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
        Description("Get the string to format with reader's name and to show when page is ready.")> _
    Protected Overridable ReadOnly Property FormatStatusReady() As String
        Get
            Return Texts.CMP_PAGE_STS_READY
        End Get
    End Property

    ''' <summary>
    ''' Message displayed while waiting to load the page.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Description("Message displayed while waiting to load the page.")> _
    Protected Overridable ReadOnly Property StatusWait() As String
        Get
            Return Texts.CMP_PAGE_FMT_STS_WAIT_SWITCH_MODE
        End Get
    End Property
#End Region

#Region " Evts HMI "
    Private Sub TssBack_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call ComeBackHome()
    End Sub
#End Region
End Class

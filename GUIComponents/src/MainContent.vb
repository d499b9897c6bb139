' Hosts a tab control with a home (discover) tab and eight reader pages, and switches between them
' safely. Two parallel arrays, indexed by HTRPageIndex, map each index to its page control and
' tab. ShowPage prepares a reader before switching. Coming from home, the reader selected on the
' discover page must be free and is passed to InitHTR. Between pages, install data is committed or
' unsaved config is confirmed, and the active page's reader is reused through FastInitHTR. Child
' page events are relayed outward, and booIgnoreComeBack silences the come-back event while
' ComeBackHome runs.
Imports Core
Imports DB_GUI_SWG
Imports Reader
Imports GUIController
Imports System.ComponentModel

Public Class MainContent
    ''' <summary>
    ''' Page controls in HTRPageIndex order, with eight entries and none for HOME. Stays empty until
    ''' InitPages runs.
    ''' </summary>
    Protected uscTab() As HTRBasePage = {}
    ''' <summary>
    ''' Tabs in HTRPageIndex order, with nine entries; HOME (index 8) maps to TbpHome, the last
    ''' entry.
    ''' </summary>
    Protected tbpTab() As TabPage = {}
    ''' <summary>
    ''' True only while ComeBackHome drives the active page back, so the page's own EvtComeBack
    ''' still switches tabs but is not raised again as EvtComeBackHome.
    ''' </summary>
    Protected booIgnoreComeBack As Boolean = False

#Region "Enum: HTRPageIndex"
    ''' <summary>
    ''' Values run from 0 to 8 and are used directly as indexes into uscTab and tbpTab, so their
    ''' order must match the array literals in InitPages.
    ''' </summary>
    Public Enum HTRPageIndex As Integer
        CONFIG_HTR
        CONFIG_SAW
        CONFIG_PDD
        INSTALL_SAW
        INSTALL_PDD
        INSTALL_SYN
        MEAS_SAW
        MEAS_PDD
        HOME
    End Enum
#End Region

#Region "Ctor"
    'Constructor    -------------------------------------------------------------------------------------------------------------------------
    Public Sub New()
        ' InitPages reads designer-created controls, so it has to run after InitializeComponent.
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()
        'Init Pages
        InitPages()
    End Sub
#End Region

#Region "Private following functions"
    'InitPage   ------------------------------------------------------------------------------------------------------------
    Protected Sub InitPages()

        ' Every page starts inactive, both arrays are filled, and the home tab is selected; any
        ' failure goes to ErrorManager and leaves the arrays as far as they got.
        Try
            'Initialize page of tab
            UscConfigHTR.Activated = False
            UscConfigSAW.Activated = False
            UscConfigPDD.Activated = False
            UscHtrInstallSAW.Activated = False
            UscHtrInstallPDD.Activated = False
            UscHtrInstallSYN.Activated = False
            UscHtrQuickViewSAW.Activated = False
            UscHtrQuickViewPDD.Activated = False


            'Set Tab of page
            uscTab = {UscConfigHTR,
                      UscConfigSAW,
                      UscConfigPDD,
                      UscHtrInstallSAW,
                      UscHtrInstallPDD,
                      UscHtrInstallSYN,
                      UscHtrQuickViewSAW,
                      UscHtrQuickViewPDD}
            ' Same order as uscTab, with TbpHome appended last so that HTRPageIndex.HOME (8)
            ' selects it.
            tbpTab = {TbpConfHTR,
                      TbpConfSAW,
                      TbpConfPDD,
                      TbpInstallSAW,
                      TbpInstallPDD,
                      TbpInstallSyn,
                      TbpQuickViewSAW,
                      TbpQuickViewPDD,
                      TbpHome}

            'Go to discover page
            TbcGeneral.SelectedTab = TbpHome
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region

#Region "Public following function"
    '----------------------------------------------------------------------------------------------------------------------------------
    'ReinitTexts    ------------------------------------------------------------------------------------------------------------
    Public Sub ReinitTexts()

        ' Any exception stops the loop and is discarded without being reported.
        Try
            'Discover Page
            UscHtrDiscover.ReInitTexts()

            'Pages
            For Each uscHtr As HTRBasePage In uscTab
                uscHtr.ReInitTexts()
            Next
        Catch ex As Exception
        End Try
    End Sub
    'ShowPage   ------------------------------------------------------------------------------------------------------------
    Public Function ShowPage(ByVal enmMode_ As HTRPageIndex) As Boolean

        ' Returns True only after the tab has switched; a refusal, a cancel or an exception leaves
        ' the current tab selected and returns False.
        Try
            'Save selected tab
            Dim tbpNewTab As TabPage = tbpTab(enmMode_)

            'Discover mode
            If enmMode_ = HTRPageIndex.HOME Then
                ' Leaving a reader page for home closes that page's reader; if home is already
                ' showing, nothing is closed.
                If Not DiscPageActive Then
                    CType(ActivePage, HTRBasePage).CloseHTR()
                End If

            Else    'Page mode

                ' HOME never reaches this lookup, which matters because uscTab has no ninth entry.
                Dim uscNewPage As HTRBasePage = uscTab(enmMode_)
                If uscNewPage Is Nothing Then Return False

                'Check if HTR exists else not allow to show page
                If DiscPageActive Then
                    ' From home, a page opens only when the discover page has a reader selected
                    ' and that reader is not already taken, e.g. by another connection.
                    If UscHtrDiscover.HTR Is Nothing Then Return False
                    If UscHtrDiscover.HTR.AlreadyTaken Then
                        MessageBox.Show(Texts.MSG_HTR_SOCKET_NOT_AVAILABLE, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If

                    'Initialise new page
                    If Not uscNewPage.InitHTR(UscHtrDiscover.HTR) Then Return False

                Else 'General mode
                    ' Install data is committed only when leaving the install page for a different
                    ' index. For the config pages below, the unsaved-changes prompt appears even
                    ' when the target is the same page.
                    If UscHtrInstallSAW.Equals(CType(ActivePage, HTRBasePage)) _
                       AndAlso (enmMode_ <> HTRPageIndex.INSTALL_SAW) Then
                        DSController.DtsGUI.CommitInstallSAW()
                    ElseIf UscHtrInstallPDD.Equals(CType(ActivePage, HTRBasePage)) _
                       AndAlso (enmMode_ <> HTRPageIndex.INSTALL_PDD) Then
                        DSController.DtsGUI.CommitInstallPDD()
                    ElseIf UscConfigSAW.Equals(CType(ActivePage, HTRBasePage)) Then
                        If DSController.DtsGUI.ConfigSAWModified Then
                            ' Yes discards the edits by restoring the reader and lets the switch
                            ' continue; No cancels the switch.
                            If MessageBox.Show(Texts.CMP_CSAW_MSG_CONFIG_NOT_SAVED, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) _
                                = DialogResult.Yes Then
                                CType(UscConfigSAW.HTR, Reader.Reader).Restore()
                            Else
                                Return False
                            End If
                        End If
                    ElseIf UscConfigPDD.Equals(CType(ActivePage, HTRBasePage)) Then
                        If DSController.DtsGUI.ConfigPDDModified() Then
                            If MessageBox.Show(Texts.CMP_CPDD_MSG_CONFIG_NOT_SAVED, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) _
                                = DialogResult.Yes Then
                                CType(UscConfigPDD.HTR, Reader.Reader).RestorePDD()
                            Else
                                Return False
                            End If
                        End If
                    End If

                    'Initialise new page
                    If Not uscNewPage.FastInitHTR(ActivePage.HTR) Then Return False
                End If

            End If

            'Switch tab
            TbcGeneral.SelectedTab = tbpNewTab

            Return True

        Catch ex As Exception
            ' Falls through to the Return False below.
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False

    End Function
    'Close HTR  -------------------------------------------------------------------------------------------------------------------
    Public Sub CloseHTR()

        ' Closes only the connection of the reader selected on the discover page; the page readers
        ' are closed through ShowPage(HOME).
        Try
            'Discover page
            If UscHtrDiscover.HTR IsNot Nothing Then
                UscHtrDiscover.HTR.CloseConnection()
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    'ComeBackHome   --------------------------------------------------------------------------------------------------------------
    Public Sub ComeBackHome()

        ' While the flag is set, the page's come-back event selects the home tab but
        ' OnEvtComeBackHome returns False, so no EvtComeBackHome is raised for this call.
        Try
            'Only if not discover page selected
            If Not DiscPageActive Then
                booIgnoreComeBack = True
                ActivePage.ComeBackHome()
                booIgnoreComeBack = False
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    'Show Discover info ---------------------------------------------------------------------------------------------------------------------
    Protected Sub ShowDiscoverPage()

        ' In a DEMO build the selection line is compiled out, so the current tab stays selected.
        Try
            'Close Page and go to discover page
#If Not DEMO Then
            TbcGeneral.SelectedTab = TbpHome
#End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region

#Region "Public event function"
    ''' <summary>
    ''' These four events relay, with their original sender, the events raised by the discover page
    ''' and by the reader pages.
    ''' </summary>
    Public Event EvtHTRSelectedChange As EventHandler
    Public Event EvtHTROpenedChange As EventHandler
    Public Event EvtComeBackHome As EventHandler
    Public Event EvtStatusChange As BasePageForHTR.StatusChangeEvt

    Protected Sub OnEvtComeBackHome(ByVal e As EventArgs)
        ' Uses this control as the sender and ignores the returned flag.
        OnEvtComeBackHome(Me, e)
    End Sub

    ''' <summary>
    ''' Returns True when the event was raised and False when it was suppressed by
    ''' booIgnoreComeBack.
    ''' </summary>
    Protected Overridable Function OnEvtComeBackHome(ByVal sender As Object, ByVal e As EventArgs) As Boolean
        If Not booIgnoreComeBack Then
            RaiseEvent EvtComeBackHome(sender, e)
            Return True
        End If

        Return False
    End Function

    '------------------------------------------------------------------------------------------------------------------------
    'Functions handles USC events ------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------
    'UscHtr_EvtComeBack -------------------------------------------------------------------------------------------------------------
    Private Sub UscHtr_EvtComeBack(ByVal sender As Object, ByVal e As EventArgs) _
     Handles UscHtrInstallSAW.EvtComeBack, UscHtrQuickViewSAW.EvtComeBack, _
                UscHtrInstallPDD.EvtComeBack, _
                UscConfigHTR.EvtComeBack, UscConfigSAW.EvtComeBack, _
                UscConfigPDD.EvtComeBack, _
                UscHtrQuickViewPDD.EvtComeBack, _
                UscHtrInstallSYN.EvtComeBack

        ' Switches to the home tab first, so handlers of EvtComeBackHome already see
        ' DiscPageActive as True, except in DEMO builds.
        ShowDiscoverPage()
        OnEvtComeBackHome(sender, e)
    End Sub
    'Functions handles HTR USC event ------------------------------------------------------------------------------------------
    'UscHtr_EvtStatusChange -------------------------------------------------------------------------------------------------------------
    Private Sub UscHtr_EvtStatusChange(ByVal sender As BasePageForHTR, ByVal e As BasePageForHTR.StatusChangeEvtArgs) _
        Handles UscHtrInstallSAW.EvtStatusChange _
                    , UscHtrQuickViewSAW.EvtStatusChange, UscConfigHTR.EvtStatusChange, _
                    UscConfigSAW.EvtStatusChange, UscConfigPDD.EvtStatusChange, _
                    UscHtrQuickViewPDD.EvtStatusChange, UscHtrInstallPDD.EvtStatusChange, _
                    UscHtrInstallSYN.EvtStatusChange

        ' Forwards the page as the sender so listeners can tell which page changed status.
        RaiseEvent EvtStatusChange(sender, e)
    End Sub
    ''' <summary>
    ''' Relays discover-page selection changes, keeping the original sender.
    ''' </summary>
    Private Sub UscHtrDiscover_EvtHTRSelectedChange(ByVal sender As Object, ByVal e As EventArgs) Handles UscHtrDiscover.EvtHTRSelectedChange
        RaiseEvent EvtHTRSelectedChange(sender, e)
    End Sub
    ''' <summary>
    ''' Relays the discover page's opened event under the name EvtHTROpenedChange.
    ''' </summary>
    Private Sub UscHtrDiscover_EvtHTROpened(ByVal sender As Object, ByVal e As EventArgs) Handles UscHtrDiscover.EvtHTROpened
        RaiseEvent EvtHTROpenedChange(sender, e)
    End Sub

#End Region

#Region "Public properties"
    '------------------------------------------------------------------------------------------------------------------------------
    <Description("Get a value indicating if discover page is active."), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DiscPageActive() As Boolean
        Get
            ' Compares tab names, so no selected tab counts as not on home.
            Return ((TbcGeneral.SelectedTab IsNot Nothing) _
                        AndAlso (TbcGeneral.SelectedTab.Name = TbpHome.Name))
        End Get
    End Property

    <Description("Get the active page when GUI is connected to HTR."), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ActivePage() As HTRBasePage
        Get
            Try
                If Not DiscPageActive Then
                    ' Treats the first control on the selected tab as the page; on home, or on
                    ' failure, the property yields Nothing.
                    Return CType(TbcGeneral.SelectedTab.Controls.Item(0), HTRBasePage)
                End If

            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try

            Return Nothing
        End Get
    End Property

    <Description("Get the selected tranceiver in discover page."), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property HTR() As HTR02
        Get
            Try
                ' Exceptions are swallowed and give Nothing.
                Return UscHtrDiscover.HTR
            Catch
            End Try

            Return Nothing
        End Get
    End Property

    <Description("Get or set a value indicating if only available reader must be shown."), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ShowAvailable() As Boolean
        Get
            ' Reads as False when the discover control does not exist; the setter then ignores the
            ' value.
            Return ((UscHtrDiscover IsNot Nothing) _
                       AndAlso (UscHtrDiscover.ShowAvailable))
        End Get
        Set(ByVal value As Boolean)

            If UscHtrDiscover IsNot Nothing Then
                UscHtrDiscover.ShowAvailable = value
            End If

        End Set
    End Property

#End Region

End Class

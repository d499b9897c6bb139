Imports DB_GUI_SWG
Imports System.Windows.Forms
Imports Core
Imports OnLine
Imports Reader

Public Class Program

#Region " Internal and Protected Constants "
    ''' <summary>
    ''' Format for environmental readings: whole numbers with at least one digit.
    ''' </summary>
    Public Const FMT_NUMBERS As String = "##0"
    Public Const EMPTY_ADDRESS As String = "000.000.000.000"
#End Region ' Internal and Protected Constants 

#Region " Private Members "
    Private enableDragForm As Boolean = False
    Private mouseXPosition As Integer = 0
    Private mouseYPosition As Integer = 0
#End Region ' Private Members 

#Region " Public Embedded Classes "
    ''' <summary>
    ''' Adapts a status-strip progress bar to IProgressBar, with a fixed range of 0 to 100.
    ''' </summary>
    Public Class ProgressWrapper
        Implements IProgressBar

        Protected tssBar As ToolStripProgressBar = Nothing

        Public Sub New(ByVal tssBar_ As ToolStripProgressBar)
            Me.tssBar = tssBar_

            Me.tssBar.Minimum = 0
            Me.tssBar.Maximum = 100
            Me.tssBar.Value = 0
            Me.tssBar.Visible = True

        End Sub

        ''' <summary>
        ''' The value always fits a byte because the bar maximum is 100; setting more than 100
        ''' makes the progress bar throw.
        ''' </summary>
        Public Property PercentValue() As Byte Implements Core.IProgressBar.PercentValue
            Get
                Return Me.tssBar.Value
            End Get
            Set(ByVal value As Byte)
                Me.tssBar.Value = value
            End Set
        End Property

    End Class
#End Region ' Public Embedded Classes 

#Region " Constructor "
    Public Sub New()

        MyBase.New()
        Me.InitializeComponent()

        ' Double buffering with painting in WM_PAINT limits flicker on this borderless,
        ' custom-drawn form.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.ResizeRedraw = False

        ' The data set is prepared before InitLine, which fills reader types and relies on
        ' that data.
        GUIController.MiscellaneousFunctions.InitDataSet()

        'init texts
        Me.RcbLanguage.SelectedItem = Me.RlbEnglish
        ' The language must be set before InitTexts because every text is read for the current
        ' culture.
        GUIController.Resources.Language = GUIController.Resources.CultureCodeName.en_US
        Me.InitTexts()

        'init list of available possible interfaces
        Me.InitLine()

    End Sub

#End Region ' Constructor 

#Region " Protected Members "
    Protected WithEvents DiscProt As New DiscoverProtocol
    Protected WithEvents ObjHTR As HTR02 = Nothing
    Protected precHTR As HTR02 = Nothing
    ''' <summary>
    ''' Port passed to every discovery scan.
    ''' </summary>
    Protected intDiscoverPort As Integer = 6560
    Protected booDiscovering As Boolean = False ' set to true when scan is going on
    Protected booIgnoreEndScan As Boolean = False ' set to true if we encountered a stop commande from the user when discovering
    Protected boo1stHomeActivation As Boolean = False 'to set true when the 1st time the user press the HOME button in ribbon
    Protected booRudAntiKickBack As Boolean = False
#End Region ' Protected Members 

#Region " Protected methods "

#Region "Overriders"
    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)

        ' The reader is closed before the base handler runs, while the content control still
        ' exists.
        Me.UscHtrFeatures.CloseHTR()

        MyBase.OnClosed(e)

    End Sub
#End Region 'Overriders

#Region "Selection and Features"
    ''' <summary>
    ''' Function to get the HTR selected in the list when clicking on the quick config button
    ''' </summary>
    ''' <remarks>Previouslly called HTRdbclick</remarks>
    Protected Sub SelectHTR()
        Try

            'save the previous transceiver
            Me.precHTR = Me.ObjHTR
            ' The previous reader is kept before the new one from the content control replaces
            ' it.
            Me.ObjHTR = Me.UscHtrFeatures.HTR

            'show if the function is available for the selected HTR
            Me.ShowFeaturesForHTR()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Check if a selected HTR allows the option to write large programming
    ''' </summary>
    ''' <remarks>Previouslly called ScanFeature</remarks>
    Protected Sub ShowFeaturesForHTR()

        Try

            ' With no reader selected the ribbon buttons keep whatever state they had.
            If Me.ObjHTR Is Nothing Then
                Exit Sub
            End If

            ' A measuring reader locks configuration, commissioning and measurement panels,
            ' while synthesis stays reachable in every state.
            Me.RbpConfiguration.Enabled = Not Me.ObjHTR.IsMeasuring
            Me.RbbSAWInstallation.Enabled = Not Me.ObjHTR.IsMeasuring
            Me.RbpMeasurements.Enabled = Not Me.ObjHTR.IsMeasuring
            Me.RbbSYNInstallation.Enabled = True
            ' PDD pages need both an active PDD state and a reader that is not measuring.
            Me.RbbPDDConfig.Enabled = Me.ObjHTR.PDDStatusEnm = PDDState.Alive AndAlso Not Me.ObjHTR.IsMeasuring
            Me.RbbPDDInstallation.Enabled = Me.ObjHTR.PDDStatusEnm = PDDState.Alive AndAlso Not Me.ObjHTR.IsMeasuring
            Me.RbbQuickViewPDD.Enabled = Me.ObjHTR.PDDStatusEnm = PDDState.Alive AndAlso Not Me.ObjHTR.IsMeasuring

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub
#End Region 'Selection and Features

#Region "Initialization of Texts and Tooltips"
    Protected Sub ReInitTexts()

        'perform the initialisation of the texts
        Try
            ' init grid and INI File return lists
            Me.InitTexts()
            ' InitTexts shows the empty address: the chosen card's address is shown again.
            Me.RbcNetworkCards_DropDownItemClicked(Me.RbcNetworkCards, New RibbonItemEventArgs(Me.RbcNetworkCards.SelectedItem))
            'reinit here other texts of other dialog and user controls
            Me.UscHtrFeatures.ReinitTexts()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Protected Sub InitTexts()

        'particular tooltips 
        Try
            Me.RbtHome.Text = GUIController.Texts.SCT_PROG_RBTHOME
            Me.RbbScanTransceivers.Text = GUIController.Texts.SCT_PROG_LBL_BEGIN_SCAN
            Me.RbcShowAvailableTransceivers.Text = GUIController.Texts.SCT_PROG_RBCSHOWAVAILABLE
            Me.RbbScanNetworkCards.Text = GUIController.Texts.SCT_PROG_RBCSANNETWORK
            ' The empty address is shown until a card is selected.
            Me.RblNetworkCardBroadcastAddress.Text = GUIController.Texts.SCT_PROG_RBLNETWORK + Program.EMPTY_ADDRESS
            Me.RbpNetworks.Text = GUIController.Texts.SCT_PROG_RBPNETWORKS
            Me.RbpTransceivers.Text = GUIController.Texts.SCT_PROG_RBPTRANSCEIVERS
            Me.RbtTransceiver.Text = GUIController.Texts.SCT_PROG_RBTTRANSCEIVER
            Me.RbbHTRConfig.Text = GUIController.Texts.SCT_PROG_RBBTRANSCEIVER
            Me.RbpTransceiver.Text = GUIController.Texts.SCT_PROG_RBPTRANSCEIVER
            Me.RbbSAWConfig.Text = GUIController.Texts.SCT_PROG_RBBSAW
            Me.RbbSAWInstallation.Text = GUIController.Texts.SCT_PROG_RBBSAW
            Me.RbbQuickViewSAW.Text = GUIController.Texts.SCT_PROG_RBBSAW
            Me.RbbPDDConfig.Text = GUIController.Texts.SCT_PROG_RBBPDD
            Me.RbbPDDInstallation.Text = GUIController.Texts.SCT_PROG_RBBPDD
            Me.RbbQuickViewPDD.Text = GUIController.Texts.SCT_PROG_RBBPDD
            Me.RbpConfiguration.Text = GUIController.Texts.SCT_PROG_RBPCONFIGURATION
            Me.RbpInstallation.Text = GUIController.Texts.SCT_PROG_RBPINSTALLATION
            Me.RbpMeasurements.Text = GUIController.Texts.SCT_PROG_RBPMEASUREMENTS
            Me.RbbSYNInstallation.Text = GUIController.Texts.SCT_PROG_RBBSYN
            Me.RblConnectedHTRSN.Text = GUIController.Texts.SCT_PROG_RBBNONE
            Me.RblAmbientTemp.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_AMBIENT_TEMP, "---", String.Empty)
            Me.RblHumidity.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_HUMIDITY, "---")
            Me.RblDewPoint.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_DEWPT, "---", String.Empty)
            Me.RbpExternalProbe.Text = GUIController.Texts.SCT_PROG_RBPEXTERNALPROBE
            Me.RbtOptions.Text = GUIController.Texts.SCT_PROG_RBPOPTIONS
            Me.RbpLanguage.Text = GUIController.Texts.SCT_PROG_RBPLANGUAGE
            Me.RlbEnglish.Text = GUIController.Texts.SCT_PROG_RLBENGLISH
            Me.RlbFrench.Text = GUIController.Texts.SCT_PROG_RLBFRENCH
            Me.RlbChinese.Text = GUIController.Texts.SCT_PROG_RLBCHINESE
            Me.RbpAbout.Text = GUIController.Texts.SCT_PROG_RBPABOUT
            With My.Application.Info
                Me.RblVersion.Text = GUIController.Texts.SCT_PROG_RBBVERSION + " " & .Version.Major & "." & .Version.Minor & "." & .Version.Build
            End With

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub
#End Region 'Initialization of Texts and Tooltips

#Region "Interface"
    Protected Sub InitLine()

        ' ***** Get Information about available communication ports *****

        Dim firstLabel As RibbonLabel = Nothing
        Dim eth1Label As RibbonLabel = Nothing

        Try

            ' Clearing first also removes the designer placeholder label, which has no Tag, so
            ' GatewayPresent can cast every Tag to EthernetGateway.
            Me.RbcNetworkCards.DropDownItems.Clear()

            ' Check if present interfaces
            OnlineSystem.OnlineSystemObject = New OnlineSystem

            Dim allNI() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            For Each ni As System.Net.NetworkInformation.NetworkInterface In allNI
                If ni.OperationalStatus <> System.Net.NetworkInformation.OperationalStatus.Up Then
                    Continue For
                End If

                ' An interface is kept when it is Wireless80211, Loopback or Ethernet, because
                ' the negated pair reduces to "wireless or loopback" and the OrElse adds
                ' Ethernet; every other type, such as Tunnel or Ppp, is skipped.
                If Not (ni.NetworkInterfaceType <> System.Net.NetworkInformation.NetworkInterfaceType.Wireless80211 AndAlso ni.NetworkInterfaceType <> System.Net.NetworkInformation.NetworkInterfaceType.Loopback) OrElse ni.NetworkInterfaceType = System.Net.NetworkInformation.NetworkInterfaceType.Ethernet Then

                    Dim eth As New OnLine.EthernetGateway(ni)
                    ' A card is listed only if it has a local broadcast address and no listed
                    ' card already has the same broadcast address, so two interfaces on one
                    ' subnet appear once.
                    If eth.LocalIPBroadcastAddress IsNot Nothing AndAlso Not Me.GatewayPresent(eth) Then
                        Dim rilTxt As New System.Windows.Forms.RibbonLabel

                        rilTxt.Text = eth.Name
                        rilTxt.Tag = eth

                        ' Despite its name, this ends up holding the last label added, and
                        ' after the loop it only serves as the "at least one card was listed"
                        ' test.
                        firstLabel = rilTxt

                        If eth1Label Is Nothing AndAlso ni.NetworkInterfaceType = System.Net.NetworkInformation.NetworkInterfaceType.Ethernet Then
                            eth1Label = firstLabel
                        End If

                        Me.RbcNetworkCards.DropDownItems.Add(firstLabel)

                    End If
                End If

            Next

            DSController.DtsGUI.HTR_TYPE.AutoFill()

            If firstLabel IsNot Nothing Then
                ' The selected card is the first Ethernet card added, not the last label; if
                ' only wireless or loopback cards qualified, the last label added is selected
                ' instead.
                If eth1Label Is Nothing Then eth1Label = firstLabel
                Me.RbcNetworkCards.SelectedItem = eth1Label
                ' The click handler is called directly so the gateway object and the broadcast
                ' address label follow the automatic selection.
                Me.RbcNetworkCards_DropDownItemClicked(Me.RbcNetworkCards, New RibbonItemEventArgs(eth1Label))
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Protected Function GatewayPresent(ByVal eth_ As OnLine.EthernetGateway) As Boolean

        Dim oneLabel As RibbonLabel

        Try
            For Each oneLabel In Me.RbcNetworkCards.DropDownItems
                ' Duplicates are judged only by broadcast address; the interface name plays no
                ' part.
                If CType(oneLabel.Tag, OnLine.EthernetGateway).BroadcastAddress = eth_.BroadcastAddress Then
                    Return True
                End If
            Next

            ' If the loop throws, the error is reported and the function falls through to the
            ' Boolean default, False.
            Return False

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Function

#End Region 'Interface

#Region "Scan Process"
    ''' <summary>
    ''' Called when the scan button is clicked by the user
    ''' Function to scan the network for devices
    ''' </summary>
    ''' <remarks>Previousely called RBSB_Scan_Click</remarks>
    Protected Sub ToggleScan()
        ' One button serves both actions; the current scan flag decides which one a click
        ' performs.
        If Me.booDiscovering Then
            Me.StopScan()
        Else
            Me.BeginScan()
        End If
    End Sub

    ''' <summary>
    ''' Check if the discovery process is finished or needs do be stopped when clicked by the user
    ''' </summary>
    Protected Sub BeginScan()

        Try

            'Whether a proper communication interface was found, scan for the proper products
            If OnlineSystem.OnlineSystemObject Is Nothing OrElse OnlineSystem.OnlineSystemObject.EthernetGatewayObject Is Nothing OrElse OnlineSystem.OnlineSystemObject.EthernetGatewayObject.LocalIPBroadcastAddress Is Nothing Then
                ' Scanning needs a selected card that has a local broadcast address; without
                ' one the method leaves booDiscovering False, so the button keeps its scan
                ' look.
                MessageBox.Show(GUIController.Texts.SCT_PROG_MSG_NO_GATEWAY, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            End If

            'change appearance
            Me.Cursor = Cursors.WaitCursor
            Me.RbpNetworks.Enabled = False

            'say that we are scanning
            Me.SetCommStatus(GUIController.Texts.SCT_PROG_MSG_SCANNING_TRANSCEIVERS, Me.ForeColor, My.Resources.Search16)

            'remove all HTRS found in the Database so we can be sure to not display only available one
            DSController.DtsGUI.PurgeAllHTRData()

            ' launch the discover interface
            Me.booDiscovering = True
            ' Building the wrapper resets the status bar to 0 and shows it before the scan
            ' starts reporting.
            Dim pgb As New ProgressWrapper(Me.TspMain)
            Me.DiscProt.BeginScan(OnlineSystem.OnlineSystemObject.EthernetGatewayObject.LocalIPBroadcastAddress, Me.intDiscoverPort, pgb, Me.booDiscovering)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            Me.Cursor = Cursors.Default
        End Try

        ' The button only switches to its stop look when the scan was actually started.
        If Me.booDiscovering Then
            Me.ShowScanButtonAsync()
        End If

    End Sub

    Protected Sub HTRDisconnection()

        Try

            Me.RblConnectedHTRProduct.Text = String.Empty
            Me.RblConnectedHTRSN.Text = "None"
            Me.RblConnectedHTRName.Text = String.Empty
            Me.RblAmbientTemp.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_AMBIENT_TEMP, "---", String.Empty)
            Me.RblHumidity.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_HUMIDITY, "---")
            Me.RblDewPoint.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_DEWPT, "---", String.Empty)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Check if the discovery process is finished or needs do be stopped when clicked by the user
    ''' Function to interrupt the current scan process.
    ''' </summary>
    Protected Sub StopScan()
        ' The flag is raised only for the duration of the stop, and is cleared even when
        ' stopping fails because the reset sits outside the Try.
        Me.booIgnoreEndScan = True

        Try
            Me.booDiscovering = False
            ' The bar is forced to full so a stopped scan does not leave a partly filled bar.
            Me.TspMain.Value = 100
            'stop the device detection
            Me.DiscProt.StopSync()
            'get back the button state before discovery
            Me.ShowScanButtonNormal()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Me.booIgnoreEndScan = False
    End Sub

    ''' <summary>
    ''' Function called when a scan is finished to show communication devices and shall premit to find devices again.
    ''' </summary>
    ''' <remarks>Previously called StopScan</remarks>
    Protected Sub ShowScanButtonNormal()
        Try
            Me.RbbScanTransceivers.Text = GUIController.Texts.SCT_PROG_LBL_BEGIN_SCAN
            Me.RbbScanTransceivers.Image = My.Resources.Search32
            Me.ShowNbHTR()
            Me.RbpNetworks.Enabled = True


            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Protected Sub ShowScanButtonAsync()

        Try
            Me.RbbScanTransceivers.Text = GUIController.Texts.SCT_PROG_LBL_STOP_SCAN
            Me.RbbScanTransceivers.Image = My.Resources.Stop32
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub
#End Region 'Scan Process

#Region "Miscellaneous HTR features"
    ''' <summary>
    ''' Function to display the number of connected devices
    ''' </summary>
    Protected Sub ShowNbHTR()
        Dim strText As String = String.Empty
        Try
            Dim nbHTR As Integer = DSController.DtsGUI.HTR.Count
            Dim img As Image
            If Me.booDiscovering Then
                'show current scan discovery string
                strText = GUIController.Texts.SCT_PROG_MSG_SCANNING_TRANSCEIVERS
                ' While scanning the count is appended to the scanning text, for example "...
                ' 3 found."
                strText += " " & CStr(nbHTR) & " found."
                img = My.Resources.Search16
            Else
                ' After scanning the count is shown with a pluralised word for readers.
                strText = Core.Tools.Plurial("reader", nbHTR) + " found."
                img = My.Resources.Transceiver16
            End If
            ' While scanning the progress bar stays shown with the scan's progress.
            Me.SetCommStatus(strText, Me.ForeColor, img, If(Me.booDiscovering, CByte(Me.TspMain.Value), CByte(&HFF)))
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A progress value of &amp;HFF is the "no progress" marker and hides the bar; any other
    ''' byte shows it, so callers that report progress must stay within 0 to 100 to suit the bar
    ''' range set by ProgressWrapper.
    ''' </summary>
    Protected Sub SetCommStatus(ByVal strStatus_ As String, ByVal foreColor_ As Color, ByVal icon_ As Image, Optional ByVal progress_ As Byte = &HFF)
        Try
            ' Status text is always shown in upper case.
            Me.TslInfo.Text = strStatus_.ToUpper
            Me.TslInfo.Image = icon_
            ' White text keeps a transparent background; any other colour becomes the
            ' background behind white text, so passing Color.Red gives white text on red.
            If foreColor_ = Color.White Then
                Me.TslInfo.ForeColor = foreColor_
                Me.TslInfo.BackColor = Color.Transparent
            Else
                Me.TslInfo.ForeColor = Color.White
                Me.TslInfo.BackColor = foreColor_
            End If
            Me.TspMain.Visible = (progress_ <> &HFF)
            If Me.TspMain.Visible Then
                Me.TspMain.Value = progress_
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region 'Miscellaneous HTR features

#End Region ' Protected methods 

#Region " Private methods "
#Region "Form Management"
    'Mouse down in title bar
    Private Sub LblProgramTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblProgramTitle.MouseDown
        Me.enableDragForm = True
        ' The offset between cursor and form corner is kept so the form moves without jumping;
        ' with the cursor at x 500 and the form at x 300 the offset is 200, and moving the
        ' cursor to 650 puts the form at 450.
        Me.mouseXPosition = Cursor.Position.X - Me.Left
        Me.mouseYPosition = Cursor.Position.Y - Me.Top
    End Sub

    'Mouse move in title bar
    Private Sub LblProgramTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblProgramTitle.MouseMove
        If Me.enableDragForm Then
            Me.Top = Cursor.Position.Y - Me.mouseYPosition
            Me.Left = Cursor.Position.X - Me.mouseXPosition
        End If
    End Sub

    'Mouse up in the title bar
    Private Sub LblProgramTitle_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblProgramTitle.MouseUp
        ' Dragging stops on release, so later mouse moves over the title no longer move the
        ' form.
        Me.enableDragForm = False
    End Sub



    ''' <summary>
    ''' Function called when the scan HTR button is clicked in the ribbon
    ''' </summary>
    ''' <remarks>
    ''' Previousely called RBSB_Scan_Click
    ''' </remarks>
    Private Sub RbbScanTransceivers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbbScanTransceivers.Click
        Me.ToggleScan()
    End Sub

    ''' <summary>
    ''' Function called each time a card is selected in the ribbon list
    ''' </summary>
    ''' <remarks>Previousely called RBCB_NetworkCard_SelectedItemChanged</remarks>
    Private Sub RbcNetworkCards_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.RibbonItemEventArgs) Handles RbcNetworkCards.DropDownItemClicked
        Try
            If e.Item Is Nothing Then
                Exit Sub
            End If
            ' The Tag holds the EthernetGateway attached in InitLine; this becomes the gateway
            ' every later scan broadcasts on.
            OnlineSystem.OnlineSystemObject.EthernetGatewayObject = CType(e.Item.Tag, EthernetGateway)
            Me.RblNetworkCardBroadcastAddress.Text = GUIController.Texts.SCT_PROG_RBLNETWORK + OnlineSystem.OnlineSystemObject.EthernetGatewayObject.BroadcastAddress
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub RbbScanNetworkCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbScanNetworkCards.Click
        Me.InitLine()
    End Sub


    Private Sub RbcShowAvailableTransceivers_CheckBoxCheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbcShowAvailableTransceivers.CheckBoxCheckChanged
        Try
            ' The filter is passed on only while the discovery page is showing.
            If Me.UscHtrFeatures.DiscPageActive Then
                Me.UscHtrFeatures.ShowAvailable = Me.RbcShowAvailableTransceivers.Checked
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub CheckIfHTRConnected()

        'check whether HTR is connected
        If Me.ObjHTR Is Nothing Then
            MessageBox.Show(GUIController.Texts.SCT_PROG_MSG_NO_HTR_CONNECTED, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

    End Sub

    Private Sub RbbHTRConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbHTRConfig.Click
        Me.CheckIfHTRConnected()

        Me.UscHtrFeatures.ShowPage(GUIComponents.MainContent.HTRPageIndex.CONFIG_HTR)
    End Sub

    Private Sub RbbSAWConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbSAWConfig.Click
        Me.CheckIfHTRConnected()

        Me.UscHtrFeatures.ShowPage(GUIComponents.MainContent.HTRPageIndex.CONFIG_SAW)
    End Sub

    Private Sub RbbPDDConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbPDDConfig.Click
        Me.CheckIfHTRConnected()

        Me.UscHtrFeatures.ShowPage(GUIComponents.MainContent.HTRPageIndex.CONFIG_PDD)
    End Sub


    Private Sub RbbSAWInstallation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbSAWInstallation.Click
        Me.CheckIfHTRConnected()

        Me.UscHtrFeatures.ShowPage(GUIComponents.MainContent.HTRPageIndex.INSTALL_SAW)
    End Sub

    Private Sub RbbPDDInstallation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbPDDInstallation.Click
        Me.CheckIfHTRConnected()

        Me.UscHtrFeatures.ShowPage(GUIComponents.MainContent.HTRPageIndex.INSTALL_PDD)
    End Sub

    Private Sub RbbCommitReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbSYNInstallation.Click
        Me.CheckIfHTRConnected()

        Me.UscHtrFeatures.ShowPage(GUIComponents.MainContent.HTRPageIndex.INSTALL_SYN)
    End Sub

    Private Sub RbbQuickViewSAW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbQuickViewSAW.Click
        Me.CheckIfHTRConnected()

        Me.UscHtrFeatures.ShowPage(GUIComponents.MainContent.HTRPageIndex.MEAS_SAW)
    End Sub

    Private Sub RbbQuickViewPDD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbbQuickViewPDD.Click
        Me.CheckIfHTRConnected()

        Me.UscHtrFeatures.ShowPage(GUIComponents.MainContent.HTRPageIndex.MEAS_PDD)
    End Sub

    Private Sub RbtHome_ActiveChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtHome.ActiveChanged
        ' No tab reset happens during a firmware update, because returning home would purge
        ' reader data and drop the connection mid-update.
        If Me.ObjHTR IsNot Nothing AndAlso Me.ObjHTR.FWUpdating Then
            Exit Sub
        End If

        'if not the first time when we enter the proper page
        'some commands are executed before the main page is even loaded. So, determine manually when the page is called
        If Me.RbtHome.Active Then

            ' The tab turns active once during start-up, before the main page exists; that
            ' first activation is only recorded so the reset below runs on later returns to
            ' HOME.
            If Not Me.boo1stHomeActivation Then
                'first page activation
                Me.boo1stHomeActivation = True
                Exit Sub
            End If

            'go into the proper page
            Me.UscHtrFeatures.ComeBackHome()

            ' remove the active HTR list
            Me.HTRDisconnection()

            'remove all HTRS found in the Database so we can be sure to not display only available one
            DSController.DtsGUI.PurgeAllHTRData()

            'reset the status line
            Me.SetCommStatus("READY", Me.ForeColor, My.Resources.Info16)

        End If

    End Sub
    Private Sub LblQuit_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblQuit.MouseClick
        ' Only a left click closes the form.
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        Me.Close()
    End Sub


#End Region 'Form Management

#Region "Options: Language"
    ''' <summary>
    ''' Function to change the language in used in the GUI
    ''' </summary>
    Private Sub RcbLanguage_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.RibbonItemEventArgs) Handles RcbLanguage.DropDownItemClicked
        Try
            ' The Tag is the text "0", "1" or "2" from the designer, converted to a byte and
            ' then to the culture enum, so French with Tag "1" selects culture value 1.
            GUIController.Resources.Language = CType(CByte(e.Item.Tag), GUIController.Resources.CultureCodeName)
            Me.ReInitTexts()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region 'Options: Language

#Region "Transceiver Managment"
    Private Sub UscHtrFeatures_EvtStatusChange(ByVal sender As GUIComponents.BasePageForHTR, ByVal e As GUIComponents.BasePageForHTR.StatusChangeEvtArgs) Handles UscHtrFeatures.EvtStatusChange
        Me.SetCommStatus(e.Text, e.ForeColor, e.Image, e.ProgressValue)
    End Sub

    Private Sub UscHtrFeatures_EvtHTROpenedChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UscHtrFeatures.EvtHTROpenedChange
        Try
            If Me.UscHtrFeatures.HTR Is Nothing Then
                Exit Sub
            End If

            'select the transceiver
            Me.SelectHTR()

            Me.RbnMain.ActiveTab = Me.RbtTransceiver

            ' While measuring, the configuration panels are disabled by ShowFeaturesForHTR, so
            ' the synthesis button is the only page that can be opened.
            If Me.UscHtrFeatures.HTR.IsMeasuring Then
                'you are under measurement state so go to proper page automatically (the list of PDD)
                Me.RbbSYNInstallation.PerformClick()
            Else
                'selecct the 1st page available of configuration
                Me.RbbHTRConfig.PerformClick()
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub UscHtrFeatures_EvtHTRSelectedChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UscHtrFeatures.EvtHTRSelectedChange
        Me.SelectHTR()
    End Sub
    Private Sub UscHtrFeatures_EvtComeBackHome(ByVal sender As Object, ByVal e As System.EventArgs) Handles UscHtrFeatures.EvtComeBackHome
        Try
            Me.RbnMain.ActiveTab = Me.RbtHome
            Me.ShowNbHTR()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region 'Transceiver Managment

#Region "General Timer"
    Private Sub TimerGeneral_Tick(sender As Object, e As EventArgs) Handles TimerGeneral.Tick
        ' A Windows Forms timer ticks on the UI thread, so the sync loop runs there.
        Core.SyncManager.TimerTickLoop()
    End Sub
#End Region

#Region " Discovery Protocol and update method "
    'interrupt when the discover process is stopped
    Private Sub DiscProt_EvtDiscoverFinished(ByVal sender1 As Object, ByVal e1 As EventArgs) Handles DiscProt.EvtDiscoverFinished
        ' A finished scan and a user stop share the same path, so both restore the button and
        ' the reader count.
        Me.StopScan()
    End Sub

    'event when a new HTR sensor is detected
    Private Sub DiscProt_EvtHTRDiscovered(ByVal sender1 As Object, ByVal e1 As EventArgs) Handles DiscProt.EvtHTRDiscovered
        Me.ShowNbHTR()
    End Sub

#End Region ' Discovery Protocol and update method 

#Region "Handle any modifications inside Device Control"
    ''' <summary>
    ''' Called when a HTR device was connected
    ''' </summary>
    Private Sub ObjHTR_EvtConnected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtConnected
        Try
            'get some data
            Me.ObjHTR.GetLocalTemp()
            Me.ObjHTR.GetPowerTX()
            Me.RblConnectedHTRProduct.Text = Me.ObjHTR.ProductString
            Me.RblConnectedHTRSN.Text = Me.ObjHTR.SNMain10Chars
            Me.RblConnectedHTRName.Text = Me.ObjHTR.TransceiverName


        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Called when the currently used HTR device was disconnected
    ''' </summary>
    Private Sub ObjHTR_EvtDisconnected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtDisconnected
        Me.HTRDisconnection()
    End Sub

    ''' <summary>
    ''' Called when the transceiver is placed in measure mode (passing from normal to measure algoritm in SAW chip)
    ''' </summary>
    Private Sub ObjHTR_EvtAlgoModeChangeDone(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtAlgoModeChangeDone
        Try
            ' Only a change into or out of Measure mode is handled here; changes between other
            ' modes pass through without any UI reset.
            If Me.ObjHTR.CurrentAlgoMode = SAWSensor.AlgoMode.Measure OrElse Me.ObjHTR.PrecAlgoMode = SAWSensor.AlgoMode.Measure Then
                If Me.ObjHTR.CurrentAlgoMode = SAWSensor.AlgoMode.Measure Then
                    'Accept the change of measure mode
                    Me.Cursor = Cursors.Default
                    MessageBox.Show(GUIController.Texts.SCT_PROG_MSG_HTR_SWITCHED_MEASURE_MODE, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    'give warning that HTR returned to normal mode
                    Me.Cursor = Cursors.Default
                    MessageBox.Show(GUIController.Texts.SCT_PROG_MSG_HTR_LEAVE_MEASURE_MODE, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' Reselecting first refreshes the enabled buttons for the new mode before the
                ' page goes home and the reader labels are cleared.
                Me.SelectHTR()
                Me.UscHtrFeatures.ComeBackHome()
                Me.HTRDisconnection()
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Procedure to show information when changes of information related to the transceiver is reported in the library
    ''' </summary>
    Private Sub ObjHTR_EvtENVMeasure(ByVal sender As Reader.Reader, ByVal e As Reader.EnvMeasEvtArgs) Handles ObjHTR.EvtENVMeasure

        Try
            ' A missing measure resets all three readings to the placeholder text.
            If e.Measure Is Nothing Then
                Me.RblAmbientTemp.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_AMBIENT_TEMP, "---", String.Empty)
                Me.RblHumidity.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_HUMIDITY, "---")
                Me.RblDewPoint.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_DEWPT, "---", String.Empty)
                Exit Sub
            End If

            ' Each value is checked on its own, so a NaN humidity still lets temperature and
            ' dew point show.
            If Single.IsNaN(e.Measure.Temp) Then
                Me.RblAmbientTemp.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_AMBIENT_TEMP, "---", String.Empty)
            Else
                ' FMT_NUMBERS rounds to a whole number with at least one digit, so 23.6 shows
                ' as 24 and 0.2 shows as 0.
                Me.RblAmbientTemp.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_AMBIENT_TEMP, Format(e.Measure.Temp, FMT_NUMBERS), Me.ObjHTR.FormattedTempUnit)
            End If

            If Single.IsNaN(e.Measure.Hum) Then
                Me.RblHumidity.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_HUMIDITY, "---")
            Else
                ' The percent sign is added here rather than through a unit, since humidity
                ' has no temperature unit.
                Me.RblHumidity.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_HUMIDITY, Format(e.Measure.Hum, FMT_NUMBERS) + "%")
            End If

            If Single.IsNaN(e.Measure.Dew) Then
                Me.RblDewPoint.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_DEWPT, "---", String.Empty)
            Else
                Me.RblDewPoint.Text = String.Format(GUIController.Texts.SCT_PROG_FMT_DEWPT, Format(e.Measure.Dew, FMT_NUMBERS), Me.ObjHTR.FormattedTempUnit)
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

#End Region 'Handle any modifications inside Device Control

#Region "Handle any modifications for HTR02 Firmware"
    Private Sub ObjHTR_EvtFWUpdateStarted(sender As Object, e As EventArgs) Handles ObjHTR.EvtFWUpdateStarted
        Try
            ' Every tab and the content area are disabled so no other command reaches the
            ' reader while its firmware is written.
            Me.UscHtrFeatures.Enabled = False
            Me.RbnMain.Enabled = False
            Me.RbtHome.Enabled = False
            Me.RbtTransceiver.Enabled = False
            Me.RbtOptions.Enabled = False
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Both failure and success re-enable the UI, so nothing stays locked after an update ends
    ''' either way.
    ''' </summary>
    Private Sub ObjHTR_EvtFWUpdateFinished(sender As Object, e As EventArgs) Handles ObjHTR.EvtFWUpdateFail, ObjHTR.EvtFWUpdateDone
        Try
            Me.UscHtrFeatures.Enabled = True
            Me.RbnMain.Enabled = True
            Me.RbtHome.Enabled = True
            Me.RbtTransceiver.Enabled = True
            Me.RbtOptions.Enabled = True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region 'Handle any modifications for HTR02 Firmware

    ''' <summary>
    ''' The BETA label shows only when the IsBeta setting is true.
    ''' </summary>
    Private Sub Program_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load BETA version test
        Me.RblBETAVersion.Visible = My.Settings.IsBeta
    End Sub
#End Region ' Private methods 


End Class

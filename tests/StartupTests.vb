Imports System.Reflection
Imports DB_GUI_SWG
Imports GUIController
Imports OnLine

''' <summary>
''' Tests of the program's start (GarraVel): the main form built with the real parts, under
''' Xvfb, as the application framework builds it after the splash screen.
''' </summary>
<Collection("DtsGUI")>
Public Class StartupTests

    ''' <summary>
    ''' Chooses an entry of a ribbon combo box as the user does: the entry is picked in the combo's
    ''' own box, which commits the choice.
    ''' </summary>
    Private Shared Sub Choose(frm_ As GarraVel.Program, item_ As RibbonItem)
        frm_.RbnMain.ActiveTab = frm_.RbtOptions
        Dim box As ComboBox = Descendants(frm_.RbnMain).OfType(Of ComboBox).Single(Function(b) b.Items.Contains(item_))
        box.SelectedItem = item_
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
    End Sub

    Private Shared Function Descendants(ctl_ As Control) As IEnumerable(Of Control)
        Return ctl_.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    <Fact>
    Public Sub TheMainFormStartsOnHomeWithTheCardsListed()
        ' Reference rows that only the preparation of the DataSet gives back.
        DSController.DtsGUI.PurgeAllHTRData()
        DSController.DtsGUI.PDD_CHANNEL.Clear()
        Dim errors As String() = GUIComponentsTests.NewErrors(
            Sub()
                Using frm As New GarraVel.Program()
                    frm.Show()
                    Application.DoEvents()

                    ' The DataSet is prepared and the texts are read.
                    Assert.NotEmpty(DSController.DtsGUI.PDD_CHANNEL)
                    Assert.Equal("HOME", frm.RbtHome.Text)
                    Assert.Equal("Version 1.0.0", frm.RblVersion.Text)
                    ' HOME shows, with the readers' list.
                    Assert.Same(frm.RbtHome, frm.RbnMain.ActiveTab)
                    Assert.True(frm.UscHtrFeatures.DiscPageActive)
                    Assert.Equal("READY", frm.TslInfo.Text)

                    ' Each card listed has a broadcast address of its own; an Ethernet card that
                    ' is up with an IPv4 address is chosen and its broadcast address shown.
                    Dim gateways = frm.RbcNetworkCards.DropDownItems.Select(Function(i) CType(i.Tag, EthernetGateway)).ToList()
                    Assert.All(gateways, Sub(g) Assert.NotNull(g.LocalIPBroadcastAddress))
                    Assert.Equal(gateways.Count, gateways.Select(Function(g) g.BroadcastAddress).Distinct().Count())
                    Dim ethernet As Boolean = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().Any(
                        Function(ni) ni.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up AndAlso
                                     ni.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ethernet AndAlso
                                     ni.GetIPProperties().UnicastAddresses.Any(Function(a) a.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork))
                    Assert.Equal(ethernet, frm.RbcNetworkCards.SelectedItem IsNot Nothing)
                    If ethernet Then
                        Dim chosen As EthernetGateway = CType(frm.RbcNetworkCards.SelectedItem.Tag, EthernetGateway)
                        Assert.Same(chosen, OnlineSystem.OnlineSystemObject.EthernetGatewayObject)
                        Assert.Equal("Broadcast address: " & chosen.BroadcastAddress, frm.RblNetworkCardBroadcastAddress.Text)
                    End If

                    ' The X shows, and a left click on it closes the window.
                    Assert.True(GUIComponentsTests.Ink(frm.LblQuit).Height > 5)
                    Dim onMouseClick As MethodInfo = GetType(Control).GetMethod("OnMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic)
                    onMouseClick.Invoke(frm.LblQuit, {New MouseEventArgs(MouseButtons.Right, 1, 20, 8, 0)})
                    Assert.True(frm.Visible)
                    onMouseClick.Invoke(frm.LblQuit, {New MouseEventArgs(MouseButtons.Left, 1, 20, 8, 0)})
                    Assert.False(frm.Visible)
                End Using
                GUIComponentsTests.DropPages()
            End Sub)
        Assert.Empty(errors)
    End Sub

    <Fact>
    Public Sub ChoosingALanguageChangesTheTextsOfTheRibbonAndThePage()
        Using frm As New GarraVel.Program()
            frm.Show()
            Dim address As String = frm.RblNetworkCardBroadcastAddress.Text.Split(" "c).Last()
            Dim title As Label = CType(frm.UscHtrFeatures.Controls.Find("LblTrans", True).Single(), Label)
            Try
                Choose(frm, frm.RlbFrench)
                Assert.Equal({"ACCUEIL", "LECTEUR", "OPTIONS", "LECTEURS", "Version 1.0.0"},
                             {frm.RbtHome.Text, frm.RbtTransceiver.Text, frm.RbtOptions.Text, title.Text, frm.RblVersion.Text})
                ' The card chosen stays shown.
                Assert.Equal("Adresse de diffusion : " & address, frm.RblNetworkCardBroadcastAddress.Text)
                Choose(frm, frm.RlbChinese)
                Assert.Equal({"主页", "读取器", "选项", "读取器", "版本 1.0.0"},
                             {frm.RbtHome.Text, frm.RbtTransceiver.Text, frm.RbtOptions.Text, title.Text, frm.RblVersion.Text})
            Finally
                Choose(frm, frm.RlbEnglish)
            End Try
            Assert.Equal({"HOME", "READER", "OPTIONS", "READERS"}, {frm.RbtHome.Text, frm.RbtTransceiver.Text, frm.RbtOptions.Text, title.Text})
            Assert.Equal(Resources.CultureCodeName.en_US, Resources.Language)
        End Using
        GUIComponentsTests.DropPages()
    End Sub

End Class

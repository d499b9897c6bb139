' Stand-in for the ribbon control library (System.Windows.Forms.Ribbon): the project's own
' replacement, built from plain WinForms controls, with only the members the program uses. A row of
' tab headers on top; below it the panels of the active tab. Properties that the program sets but
' that change nothing here are kept so that its designer code runs.

''' <summary>Where the ribbon sits; accepted.</summary>
Public Enum RibbonWindowMode
    InsideWindow
End Enum

''' <summary>Look of the orb button; accepted, the orb is not drawn.</summary>
Public Enum RibbonOrbStyle
    Normal
End Enum

''' <summary>Colour theme; accepted, the ribbon takes its colours from its form.</summary>
Public Enum RibbonTheme
    Normal
End Enum

''' <summary>Drop-down of the orb button; accepted, the orb is not drawn.</summary>
Public Class RibbonOrbDropDown
    Inherits Control

    Public Property BorderRoundness As Integer
End Class

''' <summary>Quick access toolbar; accepted, it is not drawn.</summary>
Public Class RibbonQuickAccessToolbar
    Public Property Visible As Boolean = True
End Class

''' <summary>
''' Ribbon control: tab headers, and the panels of the active tab. Clicking an enabled header makes
''' its tab active.
''' </summary>
Public Class Ribbon
    Inherits Control

    ''' <summary>Height of the panels below the tab headers.</summary>
    Friend Const PanelHeight As Integer = 94

    Private ReadOnly headers As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 24, .WrapContents = False, .Margin = Padding.Empty}
    Private ReadOnly body As New Panel With {.Dock = DockStyle.Fill}
    Private activeTab_ As RibbonTab
    Private tabFont As Font
    Private tabSpacing_ As Integer = 4

    Public Sub New()
        Me.Tabs = New RibbonCollection(Of RibbonTab)(Sub(tab) tab.Owner = Me, AddressOf Me.RefreshTabs)
        ' Docking goes from the last control added: the headers take the top, the body the rest.
        Me.Controls.Add(Me.body)
        Me.Controls.Add(Me.headers)
    End Sub

    Public ReadOnly Property Tabs As RibbonCollection(Of RibbonTab)
    Public ReadOnly Property OrbDropDown As New RibbonOrbDropDown()
    Public ReadOnly Property QuickAccessToolbar As New RibbonQuickAccessToolbar()
    Public Property BorderMode As RibbonWindowMode = RibbonWindowMode.InsideWindow
    Public Property CaptionBarVisible As Boolean = True
    Public Property Minimized As Boolean
    Public Property OrbStyle As RibbonOrbStyle
    Public Property OrbText As String = String.Empty
    Public Property OrbVisible As Boolean = True
    Public Property ThemeColor As RibbonTheme

    ''' <summary>Font of the tab headers; Nothing uses the ribbon's font.</summary>
    Public Property RibbonTabFont As Font
        Get
            Return Me.tabFont
        End Get
        Set(value As Font)
            Me.tabFont = value
            Me.RefreshTabs()
        End Set
    End Property

    ''' <summary>Space in pixels between two tab headers.</summary>
    Public Property TabSpacing As Integer
        Get
            Return Me.tabSpacing_
        End Get
        Set(value As Integer)
            Me.tabSpacing_ = value
            Me.RefreshTabs()
        End Set
    End Property

    ''' <summary>
    ''' Tab whose panels are shown. Changing it raises ActiveChanged on the tab left, then on the
    ''' tab shown.
    ''' </summary>
    Public Property ActiveTab As RibbonTab
        Get
            Return Me.activeTab_
        End Get
        Set(value As RibbonTab)
            If value Is Me.activeTab_ Then Exit Property
            Dim previous As RibbonTab = Me.activeTab_
            Me.activeTab_ = value
            Me.ShowActiveTab()
            If previous IsNot Nothing Then previous.SetActive(False)
            If value IsNot Nothing Then value.SetActive(True)
        End Set
    End Property

    ''' <summary>
    ''' Rebuild the tab headers; the first tab becomes active when none is.
    ''' </summary>
    Friend Sub RefreshTabs()
        Me.headers.Controls.Clear()
        For Each tab As RibbonTab In Me.Tabs
            tab.Header.Font = If(Me.tabFont, Me.Font)
            tab.Header.Margin = New Padding(If(Me.headers.Controls.Count = 0, 0, Me.tabSpacing_), 0, 0, 0)
            Me.headers.Controls.Add(tab.Header)
        Next
        If Me.activeTab_ Is Nothing OrElse Not Me.Tabs.Contains(Me.activeTab_) Then
            Me.ActiveTab = If(Me.Tabs.Count > 0, Me.Tabs(0), Nothing)
        Else
            Me.ShowActiveTab()
        End If
    End Sub

    ''' <summary>
    ''' Show the panels of the active tab, laid out again now that they take the ribbon's font.
    ''' </summary>
    Private Sub ShowActiveTab()
        Me.body.Controls.Clear()
        If Me.activeTab_ IsNot Nothing Then
            Me.body.Controls.Add(Me.activeTab_.Host)
            For Each panel As RibbonPanel In Me.activeTab_.Panels
                panel.Arrange()
            Next
        End If
        Me.ApplyColors()
    End Sub

    ''' <summary>
    ''' The active header and the panels take a shade between the ribbon's back and fore colours.
    ''' </summary>
    Private Sub ApplyColors()
        Dim back As Color = Me.BackColor
        Dim fore As Color = Me.ForeColor
        Dim shade As Color = Color.FromArgb((back.R * 7 + fore.R) \ 8, (back.G * 7 + fore.G) \ 8, (back.B * 7 + fore.B) \ 8)
        Me.body.BackColor = shade
        For Each tab As RibbonTab In Me.Tabs
            tab.Header.BackColor = If(tab Is Me.activeTab_, shade, Color.Empty)
        Next
    End Sub

    Protected Overrides Sub OnBackColorChanged(e As EventArgs)
        MyBase.OnBackColorChanged(e)
        Me.ApplyColors()
    End Sub

    Protected Overrides Sub OnForeColorChanged(e As EventArgs)
        MyBase.OnForeColorChanged(e)
        Me.ApplyColors()
    End Sub

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        Me.RefreshTabs()
    End Sub

    Protected Overrides Sub OnParentChanged(e As EventArgs)
        MyBase.OnParentChanged(e)
        Me.RefreshTabs()
    End Sub

End Class

' Stand-in for the ribbon control library's tabs and panels (System.Windows.Forms.RibbonTab,
' RibbonPanel): the project's own replacement, built from plain WinForms controls, with only the
' members the program uses.

Imports System.ComponentModel

''' <summary>
''' A tab of the ribbon: a header, and the panels shown while the tab is active.
''' </summary>
Public Class RibbonTab
    Inherits Component

    Friend Owner As Ribbon
    ''' <summary>Header shown in the ribbon's top row.</summary>
    Friend ReadOnly Header As New Label With {.AutoSize = True, .Padding = New Padding(10, 4, 10, 4)}
    ''' <summary>Row of the tab's panels.</summary>
    Friend ReadOnly Host As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
    Private active_ As Boolean
    Private enabled_ As Boolean = True

    ''' <summary>Raised when the tab becomes active or stops being active.</summary>
    Public Event ActiveChanged As EventHandler

    Public Sub New()
        Me.Panels = New RibbonCollection(Of RibbonPanel)(Sub(panel) panel.Owner = Me, AddressOf Me.RefreshPanels)
        AddHandler Me.Header.Click, AddressOf Me.Header_Click
    End Sub

    Public ReadOnly Property Panels As RibbonCollection(Of RibbonPanel)
    Public Property Name As String = String.Empty

    Public Property Text As String
        Get
            Return Me.Header.Text
        End Get
        Set(value As String)
            Me.Header.Text = value
        End Set
    End Property

    ''' <summary>True while the ribbon shows this tab's panels.</summary>
    Public ReadOnly Property Active As Boolean
        Get
            Return Me.active_
        End Get
    End Property

    ''' <summary>False greys the header and the panels; the tab can then not be chosen.</summary>
    Public Property Enabled As Boolean
        Get
            Return Me.enabled_
        End Get
        Set(value As Boolean)
            Me.enabled_ = value
            Me.Header.Enabled = value
            Me.Host.Enabled = value
        End Set
    End Property

    Friend Sub SetActive(active_ As Boolean)
        Me.active_ = active_
        RaiseEvent ActiveChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub Header_Click(sender As Object, e As EventArgs)
        If Me.enabled_ AndAlso Me.Owner IsNot Nothing Then Me.Owner.ActiveTab = Me
    End Sub

    Private Sub RefreshPanels()
        Me.Host.Controls.Clear()
        For Each panel As RibbonPanel In Me.Panels
            Me.Host.Controls.Add(panel.Host)
            panel.Arrange()
        Next
    End Sub

End Class

''' <summary>
''' A group of items in a tab, with its caption below. Items stack in columns, a large button
''' taking a column of its own.
''' </summary>
Public Class RibbonPanel
    Inherits Component

    ''' <summary>Height of the items' area above the caption.</summary>
    Private Const AreaHeight As Integer = 76

    Friend Owner As RibbonTab
    ''' <summary>The panel as shown in its tab.</summary>
    Friend ReadOnly Host As New Panel With {.Height = Ribbon.PanelHeight, .Margin = New Padding(0, 0, 2, 0), .Padding = New Padding(0, 0, 1, 0)}
    Private ReadOnly area As New Panel With {.Dock = DockStyle.Fill}
    Private ReadOnly caption As New Label With {.Dock = DockStyle.Bottom, .Height = Ribbon.PanelHeight - AreaHeight, .TextAlign = ContentAlignment.MiddleCenter}
    Private enabled_ As Boolean = True

    Public Sub New()
        Me.Items = New RibbonCollection(Of RibbonItem)(Sub(item) item.Changed = AddressOf Me.Arrange, AddressOf Me.Arrange)
        Me.Host.Controls.Add(Me.area)
        Me.Host.Controls.Add(Me.caption)
        AddHandler Me.Host.Paint, AddressOf Me.Host_Paint
    End Sub

    Public ReadOnly Property Items As RibbonCollection(Of RibbonItem)
    Public Property Name As String = String.Empty

    ''' <summary>Accepted; the panel has no "more" button.</summary>
    Public Property ButtonMoreEnabled As Boolean = True

    ''' <summary>Accepted; the panel has no "more" button.</summary>
    Public Property ButtonMoreVisible As Boolean = True

    ''' <summary>Caption shown below the items.</summary>
    Public Property Text As String
        Get
            Return Me.caption.Text
        End Get
        Set(value As String)
            Me.caption.Text = value
            Me.Arrange()
        End Set
    End Property

    ''' <summary>
    ''' Sets the caption and every item to the value; an item can then be set on its own again.
    ''' </summary>
    Public Property Enabled As Boolean
        Get
            Return Me.enabled_
        End Get
        Set(value As Boolean)
            Me.enabled_ = value
            Me.caption.Enabled = value
            For Each item As RibbonItem In Me.Items
                item.Enabled = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Place the visible items top-down, starting a new column when the next one does not fit,
    ''' and size the panel to them and its caption.
    ''' </summary>
    Friend Sub Arrange()
        Me.area.Controls.Clear()
        Dim x As Integer = 4
        Dim y As Integer = 2
        Dim columnWidth As Integer = 0
        For Each item As RibbonItem In Me.Items
            If Not item.Visible Then Continue For
            Me.area.Controls.Add(item.Control)
            item.Fit()
            If y > 2 AndAlso y + item.Control.Height > AreaHeight Then
                x += columnWidth + 4
                y = 2
                columnWidth = 0
            End If
            item.Control.Location = New Point(x, y)
            y += item.Control.Height + 2
            columnWidth = Math.Max(columnWidth, item.Control.Width)
        Next
        Me.Host.Width = Math.Max(x + columnWidth + 6, Me.caption.PreferredWidth + 12)
    End Sub

    ''' <summary>A faint line parts this panel from the next.</summary>
    Private Sub Host_Paint(sender As Object, e As PaintEventArgs)
        Using pen As New Pen(Color.FromArgb(80, Me.Host.ForeColor))
            e.Graphics.DrawLine(pen, Me.Host.Width - 1, 4, Me.Host.Width - 1, Me.Host.Height - 4)
        End Using
    End Sub

End Class

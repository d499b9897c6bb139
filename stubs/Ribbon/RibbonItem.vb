' Stand-in for the ribbon control library's items (System.Windows.Forms.RibbonItem, RibbonButton,
' RibbonLabel, RibbonComboBox, RibbonCheckBox, RibbonItemEventArgs): the project's own
' replacement, each item shown by a plain WinForms control, with only the members the program uses.

Imports System.ComponentModel

''' <summary>
''' Item of a ribbon panel, or entry of a combo box's drop-down.
''' </summary>
Public MustInherit Class RibbonItem
    Inherits Component

    ''' <summary>Alignment of an item's text.</summary>
    Public Enum RibbonItemTextAlignment
        Left
        Center
    End Enum

    ''' <summary>Called by the item when its size may have changed (set by its panel or combo box).</summary>
    Friend Changed As Action = Sub()
                               End Sub
    Private ReadOnly control_ As Control
    Private text_ As String = String.Empty
    Private image_ As Image
    Private enabled_ As Boolean = True
    Private visible_ As Boolean = True
    Private textAlignment_ As RibbonItemTextAlignment = RibbonItemTextAlignment.Left

    ''' <summary>Raised when the item is clicked, or by PerformClick.</summary>
    Public Event Click As EventHandler

    Protected Sub New(control__ As Control)
        Me.control_ = control__
    End Sub

    ''' <summary>Control that shows the item in its panel.</summary>
    Friend ReadOnly Property Control As Control
        Get
            Return Me.control_
        End Get
    End Property

    Public Property Name As String = String.Empty
    Public Property Tag As Object

    Public Property Text As String
        Get
            Return Me.text_
        End Get
        Set(value As String)
            Me.text_ = value
            Me.ShowText(value)
            Me.Changed()
        End Set
    End Property

    Public Property Image As Image
        Get
            Return Me.image_
        End Get
        Set(value As Image)
            Me.image_ = value
            Me.ShowImage(value)
            Me.Changed()
        End Set
    End Property

    ''' <summary>False greys the item; it then raises no Click.</summary>
    Public Property Enabled As Boolean
        Get
            Return Me.enabled_
        End Get
        Set(value As Boolean)
            Me.enabled_ = value
            Me.control_.Enabled = value
        End Set
    End Property

    ''' <summary>False takes the item out of its panel.</summary>
    Public Property Visible As Boolean
        Get
            Return Me.visible_
        End Get
        Set(value As Boolean)
            Me.visible_ = value
            Me.Changed()
        End Set
    End Property

    Public Property TextAlignment As RibbonItemTextAlignment
        Get
            Return Me.textAlignment_
        End Get
        Set(value As RibbonItemTextAlignment)
            Me.textAlignment_ = value
            Dim lbl As Label = TryCast(Me.control_, Label)
            If lbl IsNot Nothing Then
                lbl.TextAlign = If(value = RibbonItemTextAlignment.Center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft)
            End If
        End Set
    End Property

    ''' <summary>Show the text on the item's control.</summary>
    Protected Overridable Sub ShowText(text__ As String)
        Me.control_.Text = text__
    End Sub

    ''' <summary>Show the image on the item's control, if it has one.</summary>
    Protected Overridable Sub ShowImage(image__ As Image)
    End Sub

    ''' <summary>Size the control once it sits in its panel and takes the panel's font.</summary>
    Friend MustOverride Sub Fit()

    Protected Sub OnClick()
        RaiseEvent Click(Me, EventArgs.Empty)
    End Sub

    Public Overrides Function ToString() As String
        Return Me.Text
    End Function

End Class

''' <summary>
''' Arguments of an event about one ribbon item.
''' </summary>
Public Class RibbonItemEventArgs
    Inherits EventArgs

    Public Sub New(item_ As RibbonItem)
        Me.Item = item_
    End Sub

    Public ReadOnly Property Item As RibbonItem
End Class

''' <summary>
''' Large button: image above text, as wide as MinimumSize and MaximumSize allow.
''' </summary>
Public Class RibbonButton
    Inherits RibbonItem

    Private ReadOnly button As Button

    Public Sub New()
        MyClass.New(New Button With {.FlatStyle = FlatStyle.Flat, .TextImageRelation = TextImageRelation.ImageAboveText, .TextAlign = ContentAlignment.BottomCenter, .ImageAlign = ContentAlignment.TopCenter})
    End Sub

    Private Sub New(button_ As Button)
        MyBase.New(button_)
        Me.button = button_
        Me.button.FlatAppearance.BorderSize = 0
        AddHandler Me.button.Click, Sub(sender, e) Me.OnClick()
    End Sub

    ''' <summary>Shown when Image is not set.</summary>
    Public Property LargeImage As Image

    ''' <summary>Accepted; the button always shows its large image.</summary>
    Public Property SmallImage As Image

    Public Property MinimumSize As Size
    Public Property MaximumSize As Size

    ''' <summary>Raise Click as a click on the button does, if the button is enabled.</summary>
    Public Sub PerformClick()
        If Me.Enabled Then Me.OnClick()
    End Sub

    Protected Overrides Sub ShowImage(image__ As Image)
        Me.button.Image = image__
    End Sub

    Friend Overrides Sub Fit()
        If Me.button.Image Is Nothing Then Me.button.Image = Me.LargeImage
        Dim width As Integer = Math.Max(Me.MinimumSize.Width, Me.button.GetPreferredSize(Size.Empty).Width)
        If Me.MaximumSize.Width > 0 Then width = Math.Min(width, Me.MaximumSize.Width)
        Me.button.Size = New Size(width, If(Me.MaximumSize.Height > 0, Me.MaximumSize.Height, 65))
    End Sub

End Class

''' <summary>
''' Text, LabelWidth pixels wide (or as wide as its text); in a combo box, an entry of its drop-down.
''' </summary>
Public Class RibbonLabel
    Inherits RibbonItem

    Public Sub New()
        MyBase.New(New Label With {.AutoSize = False, .Height = 22, .TextAlign = ContentAlignment.MiddleLeft, .AutoEllipsis = True})
    End Sub

    Public Property LabelWidth As Integer

    ''' <summary>Value the entry stands for.</summary>
    Public Property Value As String

    Friend Overrides Sub Fit()
        Dim lbl As Label = CType(Me.Control, Label)
        lbl.Width = If(Me.LabelWidth > 0, Me.LabelWidth, lbl.PreferredWidth)
    End Sub

End Class

''' <summary>
''' Check box; raises CheckBoxCheckChanged when checked or unchecked.
''' </summary>
Public Class RibbonCheckBox
    Inherits RibbonItem

    Private Shared ReadOnly Tips As New ToolTip()
    Private ReadOnly box As CheckBox
    Private toolTip_ As String = String.Empty

    Public Event CheckBoxCheckChanged As EventHandler

    Public Sub New()
        MyClass.New(New CheckBox With {.AutoSize = True})
    End Sub

    Private Sub New(box_ As CheckBox)
        MyBase.New(box_)
        Me.box = box_
        AddHandler Me.box.CheckedChanged, Sub(sender, e) RaiseEvent CheckBoxCheckChanged(Me, EventArgs.Empty)
    End Sub

    Public Property Checked As Boolean
        Get
            Return Me.box.Checked
        End Get
        Set(value As Boolean)
            Me.box.Checked = value
        End Set
    End Property

    ''' <summary>Text shown when the mouse rests on the check box.</summary>
    Public Property ToolTip As String
        Get
            Return Me.toolTip_
        End Get
        Set(value As String)
            Me.toolTip_ = value
            RibbonCheckBox.Tips.SetToolTip(Me.box, value)
        End Set
    End Property

    Friend Overrides Sub Fit()
    End Sub

End Class

''' <summary>
''' Combo box with its text on the left. Its drop-down lists DropDownItems with their images;
''' choosing one raises DropDownItemClicked with that item.
''' </summary>
Public Class RibbonComboBox
    Inherits RibbonItem

    Private ReadOnly caption As New Label With {.AutoSize = True, .Location = New Point(0, 4)}
    Private ReadOnly box As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown, .DrawMode = DrawMode.OwnerDrawFixed, .ItemHeight = 18, .Width = 100}

    ''' <summary>Raised when the user chooses an entry of the drop-down.</summary>
    Public Event DropDownItemClicked As EventHandler(Of RibbonItemEventArgs)

    Public Sub New()
        MyBase.New(New Panel With {.Height = 24})
        Me.DropDownItems = New RibbonCollection(Of RibbonItem)(Sub(item) item.Changed = AddressOf Me.box.Invalidate, AddressOf Me.RefreshItems)
        Me.Control.Controls.Add(Me.caption)
        Me.Control.Controls.Add(Me.box)
        AddHandler Me.box.DrawItem, AddressOf Me.Box_DrawItem
        AddHandler Me.box.SelectionChangeCommitted, AddressOf Me.Box_SelectionChangeCommitted
    End Sub

    Public ReadOnly Property DropDownItems As RibbonCollection(Of RibbonItem)

    ''' <summary>False lets the user only choose an entry, not type.</summary>
    Public Property AllowTextEdit As Boolean
        Get
            Return Me.box.DropDownStyle = ComboBoxStyle.DropDown
        End Get
        Set(value As Boolean)
            Me.box.DropDownStyle = If(value, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
        End Set
    End Property

    ''' <summary>Width in pixels of the box.</summary>
    Public Property TextBoxWidth As Integer
        Get
            Return Me.box.Width
        End Get
        Set(value As Integer)
            Me.box.Width = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>Text in the box; it can be set only while AllowTextEdit is True.</summary>
    Public Property TextBoxText As String
        Get
            Return Me.box.Text
        End Get
        Set(value As String)
            If Me.AllowTextEdit Then Me.box.Text = value
        End Set
    End Property

    ''' <summary>Index of the chosen entry, -1 for none.</summary>
    Public Property SelectedIndex As Integer
        Get
            Return Me.box.SelectedIndex
        End Get
        Set(value As Integer)
            Me.box.SelectedIndex = value
        End Set
    End Property

    ''' <summary>Chosen entry, Nothing for none. Setting it raises no DropDownItemClicked.</summary>
    Public Property SelectedItem As RibbonItem
        Get
            Return TryCast(Me.box.SelectedItem, RibbonItem)
        End Get
        Set(value As RibbonItem)
            Me.box.SelectedIndex = If(value Is Nothing, -1, Me.box.Items.IndexOf(value))
        End Set
    End Property

    Protected Overrides Sub ShowText(text__ As String)
        Me.caption.Text = text__
    End Sub

    Friend Overrides Sub Fit()
        Me.box.Location = New Point(If(Me.caption.Text.Length = 0, 0, Me.caption.PreferredWidth + 4), 0)
        Me.Control.Width = Me.box.Right
    End Sub

    ''' <summary>Fill the box from DropDownItems, keeping the chosen entry if it is still there.</summary>
    Private Sub RefreshItems()
        Dim chosen As Object = Me.box.SelectedItem
        Me.box.Items.Clear()
        For Each item As RibbonItem In Me.DropDownItems
            Me.box.Items.Add(item)
        Next
        Me.box.SelectedIndex = If(chosen Is Nothing, -1, Me.box.Items.IndexOf(chosen))
    End Sub

    Private Sub Box_DrawItem(sender As Object, e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 Then
            Dim item As RibbonItem = CType(Me.box.Items(e.Index), RibbonItem)
            Dim x As Integer = e.Bounds.X + 2
            If item.Image IsNot Nothing Then
                e.Graphics.DrawImage(item.Image, x, e.Bounds.Y + (e.Bounds.Height - 16) \ 2, 16, 16)
                x += 20
            End If
            TextRenderer.DrawText(e.Graphics, item.Text, e.Font, New Point(x, e.Bounds.Y + 1), e.ForeColor)
        End If
        e.DrawFocusRectangle()
    End Sub

    Private Sub Box_SelectionChangeCommitted(sender As Object, e As EventArgs)
        Dim item As RibbonItem = TryCast(Me.box.SelectedItem, RibbonItem)
        If item IsNot Nothing Then RaiseEvent DropDownItemClicked(Me, New RibbonItemEventArgs(item))
    End Sub

End Class

Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Core
Imports DB_GUI_SWG
Imports GUIComponents
Imports Reader

''' <summary>
''' Tests of the pages and reusable controls (GUIComponents), under Xvfb: the main content with
''' every page, shown with a reader in the DataSet, and the controls the pages use.
''' </summary>
<Collection("DtsGUI")>
Public Class GUIComponentsTests

    ''' <summary>
    ''' Runs act_ and gives the errors that ErrorManager appended to Errors.log meanwhile from the
    ''' parts that a window runs (other programs may write there at the same time).
    ''' </summary>
    Friend Shared Function NewErrors(act_ As Action) As String()
        ' Only the part of the log written after this length is read, so older entries are
        ' ignored.
        Dim file As String = Path.Combine(ErrorManager.WorkingFolder, ErrorManager.ERROR_FILE)
        Dim length As Long = If(IO.File.Exists(file), New FileInfo(file).Length, 0)
        act_()
        If Not IO.File.Exists(file) Then Return {}
        ' FileShare.ReadWrite lets the log be read while another writer still holds it open.
        Using stream As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            stream.Position = length
            Dim text As String = New StreamReader(stream).ReadToEnd()
            ' The text is cut before each line that starts with a date stamp, giving one piece per
            ' entry. Only entries whose stack trace has a frame in one of the listed namespaces
            ' are kept, so other programs' entries drop out.
            Return Regex.Split(text, "(?m)^(?=\d{4}-\d\d-\d\d )").Where(
                Function(entry) Regex.IsMatch(entry, "at (GarraVel|GUIComponents|GUIController|DB_GUI_SWG|Reader|SAWSensor|CommFireFly)\.")).ToArray()
        End Using
    End Function

    ''' <summary>Takes the pages a test built out of the timer's list, as the program's end does.</summary>
    Friend Shared Sub DropPages()
        ' Pages left in the list would keep being ticked by the timer after their form is gone.
        SyncManager.lstSync.RemoveAll(Function(o) TypeOf o Is BasePageForHTR)
    End Sub

    ''' <summary>
    ''' These are the Windows message codes for a key going down and for the character it produces.
    ''' </summary>
    Private Const WM_KEYDOWN As Integer = &H100, WM_CHAR As Integer = &H102

    ''' <summary>
    ''' A key pressed on ctl_ as the message loop passes it on: the key goes to the control unless
    ''' its form takes it (as it takes the keys that move the focus), then its character.
    ''' </summary>
    Private Shared Sub Press(ctl_ As Control, key_ As Keys, Optional char_ As Char = Nothing)
        ' WndProc is not public, so it is reached through reflection.
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim msg As Message = Message.Create(ctl_.Handle, WM_KEYDOWN, New IntPtr(key_), IntPtr.Zero)
        ' PreProcessMessage gives the control and its form the first look at the key, as the
        ' message loop does. If they take it, as with keys that move the focus, the control never
        ' receives it.
        If ctl_.PreProcessMessage(msg) Then Exit Sub
        wndProc.Invoke(ctl_, {msg})
        ' The character message is sent only when a character was given, so a bare key such as an
        ' arrow sends only the key-down.
        If char_ <> Nothing Then wndProc.Invoke(ctl_, {Message.Create(ctl_.Handle, WM_CHAR, New IntPtr(AscW(char_)), IntPtr.Zero)})
    End Sub

    Private Shared Sub Type(ctl_ As Control, text_ As String)
        For Each c As Char In text_
            ' The code of "." is 46, which as a Keys value is Delete, so the period is sent as
            ' OemPeriod. Digit codes 48 to 57 already match Keys.D0 to D9.
            Press(ctl_, If(c = "."c, Keys.OemPeriod, CType(AscW(c), Keys)), c)
        Next
    End Sub

    ''' <summary>Bounds of what ctl_ draws over its back colour.</summary>
    Friend Shared Function Ink(ctl_ As Control) As Rectangle
        Using bmp As New Bitmap(ctl_.Width, ctl_.Height)
            ' The control draws itself into a bitmap of its own size, so no screen capture is
            ' needed.
            ctl_.DrawToBitmap(bmp, New Rectangle(Point.Empty, ctl_.Size))
            Dim pts = (From x In Enumerable.Range(0, bmp.Width) From y In Enumerable.Range(0, bmp.Height)
                       Where bmp.GetPixel(x, y).ToArgb() <> ctl_.BackColor.ToArgb() Select New Point(x, y)).ToList()
            If pts.Count = 0 Then Return Rectangle.Empty
            ' Max gives the last drawn pixel, so 1 is added to make right and bottom exclusive. A
            ' bar drawn on pixels 0 to 49 therefore gives a width of 50.
            Return Rectangle.FromLTRB(pts.Min(Function(p) p.X), pts.Min(Function(p) p.Y), pts.Max(Function(p) p.X) + 1, pts.Max(Function(p) p.Y) + 1)
        End Using
    End Function

    <Fact>
    Public Sub MainContentShowsEachPageWithOneReaderInTheDataSet()
        ' The DataSet is set up and emptied first, so exactly one reader is shown.
        GUIController.MiscellaneousFunctions.InitDataSet()
        DSController.DtsGUI.PurgeAllHTRData()
        ' The whole life of the window runs inside NewErrors, so errors logged while the pages
        ' load, draw or tick are caught.
        Dim errors As String() = NewErrors(
            Sub()
                Using frm As New Form With {.ClientSize = New Size(1280, 600)}
                    Dim content As New MainContent With {.Dock = DockStyle.Fill}
                    frm.Controls.Add(content)
                    frm.Show()
                    ' The reader joins the DataSet as a scan adds it.
                    Dim htr As New HTR02 With {.SNMain10Chars = "1000009710", .SNMain = 9710, .IPAddress = "127.0.9.10",
                                               .SocketClientConnectState = "DISCONNECTED"}
                    ' AddToTable puts the reader into the DataSet while the content is already on
                    ' screen.
                    htr.AddToTable()
                    Dim tabs As TabControl = CType(content.Controls.Find("TbcGeneral", True).Single(), TabControl)
                    Assert.Equal(9, tabs.TabCount)
                    For Each tab As TabPage In tabs.TabPages
                        ' DoEvents lets the selected page handle its pending messages before its
                        ' first control is checked.
                        tabs.SelectedTab = tab
                        Application.DoEvents()
                        Assert.True(tab.Controls(0).Visible, tab.Name)
                    Next
                End Using
                ' Pages are dropped inside the action, right after the form is disposed.
                DropPages()
            End Sub)
        ' No error from the program's own code may have been logged.
        Assert.Empty(errors)
    End Sub

    <Fact>
    Public Sub TheAddressBoxTakesWhatIsTypedUpToFifteenCharacters()
        Using frm As New Form
            Dim box As New AdvIPAddTextBox With {.Text = "0.0.0.0"}
            frm.Controls.Add(box)
            frm.Show()
            box.Focus()
            ' Selecting all first makes the typed text replace 0.0.0.0.
            box.SelectAll()
            Type(box, "192.168.100.2001")
            ' An arrow moves the caret within the box.
            Press(box, Keys.Left)
            Assert.True(box.Focused)
            Assert.Equal(14, box.SelectionStart)
            ' The page reads the address from the text.
            Dim address As IPAddress = Nothing
            Assert.True(IPAddress.TryParse(box.Text, address))
            Assert.Equal("192.168.100.200", address.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub TheDatePickerWithoutTodayTakesTheKeys()
        Using frm As New Form
            ' The value starts in month 5 with the up-down style and no today button.
            Dim picker As New AdvDateTimePick With {.CustomFormat = "MM'/'dd'/'yy HH':'mm':'ss", .Format = DateTimePickerFormat.Custom,
                                                    .ShowTodayButton = False, .ShowUpDown = True, .Value = New Date(2024, 5, 6, 7, 8, 9)}
            Dim changed As Integer
            AddHandler picker.ValueChanged, Sub(s, e) changed += 1
            frm.Controls.Add(picker)
            frm.Show()
            picker.Focus()
            ' Right and then Up make one change: the month goes from 5 to 6, and ValueChanged
            ' fires once.
            Press(picker, Keys.Right)
            Press(picker, Keys.Up)
            ' ShowTodayButton stays off after the key handling.
            Assert.False(picker.ShowTodayButton)
            Assert.Equal(1, changed)
            Assert.Equal(New Date(2024, 6, 6, 7, 8, 9), picker.Value)
            Assert.Equal("06/06/24 07:08:09", picker.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheProgressBarFillsItsShareAndTellsWhenFull()
        Using frm As New Form
            Dim bar As New HorProgBar With {.Size = New Size(100, 4), .BackColor = Color.Black, .ProgressColor = Color.Lime}
            frm.Controls.Add(bar)
            frm.Show()
            Dim reached As Integer
            AddHandler bar.EvtMaxReached, Sub(s, e) reached += 1
            Dim progress As IProgressBar = bar
            ' 50 % of the 100-pixel-wide bar fills pixels 0 to 49 over its full 4-pixel height, as
            ' Ink reports.
            progress.PercentValue = 50
            Assert.Equal(CByte(50), progress.PercentValue)
            Assert.Equal(New Rectangle(0, 0, 50, 4), Ink(bar))
            ' After a value above 100 and then 100 itself, the value ends at 100, and
            ' EvtMaxReached fires once across both settings.
            progress.PercentValue = 120
            progress.PercentValue = 100
            Assert.Equal(CByte(100), progress.PercentValue)
            Assert.Equal(1, reached)
        End Using
    End Sub

    <Fact>
    Public Sub TheVerticalLabelDrawsItsTextUpward()
        Using frm As New Form
            Dim lbl As New VerLabel With {.Size = New Size(20, 120), .BackColor = Color.Black, .ForeColor = Color.White}
            frm.Controls.Add(lbl)
            frm.Show()
            lbl.Text = "PROBE ANT."
            Assert.Equal("PROBE ANT.", lbl.Text)
            Dim drawn As Rectangle = Ink(lbl)
            ' The drawn text is more than three times taller than it is wide, and it ends below
            ' pixel 110 of the 120.
            Assert.True(drawn.Height > 3 * drawn.Width, drawn.ToString())
            Assert.True(drawn.Bottom > 110, drawn.ToString())
        End Using
    End Sub

    ''' <summary>The gauge, with its ring as it is drawn.</summary>
    Private Class Gauge
        Inherits DynMeas

        ''' <summary>
        ''' Ring exposes the share and colour fields that the ring is drawn from, so the test can
        ''' read them.
        ''' </summary>
        Public ReadOnly Property Ring As (Percent As Byte, Colour As Color)
            Get
                Return (percentValue, currentProgressColor)
            End Get
        End Property
    End Class

    <Fact>
    Public Sub TheGaugeShowsTheBoundMeasureAndItsShareOfTheRange()
        Using frm As New Form
            Dim table As New DataTable
            table.Columns.Add("RSSI", GetType(Double))
            table.Rows.Add(50.0)
            ' Value starts as NaN, and the binding supplies 50 from the table once the form is
            ' shown.
            Dim gauge As New Gauge With {.Minimum = 0, .Maximum = 200, .DecimalPlaces = 1, .Value = Double.NaN}
            ' Bound as the PDD quick view binds its gauges.
            gauge.DataBindings.Add(New Binding("Value", New BindingSource(table, ""), "RSSI", True, DataSourceUpdateMode.OnPropertyChanged, "---", "N1"))
            frm.Controls.Add(gauge)
            frm.Show()
            Dim shown As Control = gauge.Controls.Find("LblParamValue", True).Single()
            Assert.Equal("50.0", shown.Text)
            ' 50 in the range 0 to 200 is 25 %, drawn in the normal progress colour.
            Assert.Equal((CByte(25), gauge.ProgressColor), gauge.Ring)
            table.Rows(0)("RSSI") = 250.0
            Assert.Equal("250.0", shown.Text)
            ' 250 is above the maximum, so the share is held at 100 and the ring turns red.
            Assert.Equal((CByte(100), Color.Red), gauge.Ring)
            gauge.Value = Double.NaN
            ' NaN shows as --- with an empty ring, and the colour stays red from the last value.
            Assert.Equal("---", shown.Text)
            Assert.Equal((CByte(0), Color.Red), gauge.Ring)
        End Using
    End Sub

End Class

Imports System.IO
Imports Core

Public Class CoreToolsTests

    <Fact>
    Public Sub IPAddressesAreParsedAndCutFromBytes()
        ' StringIP fills the parts left out with zeros, so two parts give 192.168.0.0. A part
        ' above 255, such as 300, gives Nothing instead of an address.
        Assert.Equal("192.168.0.0", Tools.StringIP("192.168").ToString)
        Assert.Null(Tools.StringIP("10.0.0.300"))

        Dim ip As Net.IPAddress = Nothing
        ' IPFromBytes reads four bytes from the given index. From index 2 they are 10, 1, 2, 3.
        ' From index 3 only three bytes remain, so it returns False and sets the out address to
        ' Nothing.
        Assert.True(Tools.IPFromBytes({0, 0, 10, 1, 2, 3}, 2, ip))
        Assert.Equal("10.1.2.3", ip.ToString)
        Assert.False(Tools.IPFromBytes({0, 0, 10, 1, 2, 3}, 3, ip))
        Assert.Null(ip)
    End Sub

    <Fact>
    Public Sub HexStringsAndBytesConvertBothWays()
        ' Each byte becomes two upper-case hex digits, so 10 and 255 give 0AFF.
        Assert.Equal("0AFF", Tools.HexaStringBlock({&HA, &HFF}))
        Dim bytes(3) As Byte
        ' offset is passed by reference and moves on as each call writes, so the second string
        ' lands after the first in the same 4-byte buffer.
        Dim offset As Integer = 0
        ' Two bytes fill only half of the buffer, so the call gives False. The next two bytes fill
        ' it, and that call gives True.
        Assert.False(Tools.BlockHexaString("0A0B", bytes, offset))
        Assert.True(Tools.BlockHexaString("0C0D", bytes, offset))
        Assert.True(Tools.CompareBytesArray({10, 11, 12, 13}, bytes))
        Assert.False(Tools.CompareBytesArray({10, 11, 12}, bytes))
    End Sub

    <Fact>
    Public Sub FileIsCutInZeroPaddedBlocks()
        Dim path As String = IO.Path.GetTempFileName()
        Try
            ' Values run 0 to 250 and wrap, so a byte at a given file position has a known value
            ' and can be told from the zero padding.
            File.WriteAllBytes(path, Enumerable.Range(0, 2500).Select(Function(i) CByte(i Mod 251)).ToArray)
            Dim blocks = Tools.CutFileInPieces(path)
            ' 2500 bytes cut at 1024 give 1024 + 1024 + 452, so there are three blocks, each 1024
            ' long.
            Assert.Equal(3, blocks.Count)
            Assert.All(blocks, Sub(b) Assert.Equal(1024, b.Length))
            ' Byte 1023 of the second block is file byte 2047.
            Assert.Equal(CByte(2047 Mod 251), blocks(1)(1023))
            ' The third block holds 452 file bytes, at indexes 0 to 451, so from index 452 it is
            ' zero padding.
            Assert.Equal(0, blocks(2)(452))

            Dim read() As Byte = Nothing
            ' The file is read back whole, 2500 bytes, with no block padding.
            Assert.Equal(FunctionStatusOfGettingBytesFromHexadecimalFile.SUCCEED, Tools.GetBytesFromHexadecimalFile(path, read))
            Assert.Equal(2500, read.Length)
            ' A missing file is reported by a status rather than an exception, and CutFileInPieces
            ' gives an empty list for it.
            Assert.Equal(FunctionStatusOfGettingBytesFromHexadecimalFile.ERROR_FILE_NAME, Tools.GetBytesFromHexadecimalFile(path & ".none", read))
            Assert.Empty(Tools.CutFileInPieces(path & ".none"))
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub TextsAndFiltersAreFormatted()
        Dim size As String = Nothing
        ' The text is written into the ByRef argument. 1536 is 1.5 × 1024, shown rounded to 2 with
        ' MB.
        Tools.FormatByteSize(1536UI, size)
        Assert.Equal("2 MB", size)
        Assert.Equal("2 files", Tools.Plurial("file", 2))
        Assert.Equal("1 file", Tools.Plurial("file", 1))
        Dim name As String = "MOTOR_SPEED"
        ' The name is changed in place: the underscore becomes a space, and only the first letter
        ' stays upper case.
        Tools.FormatStringWithUpperCaseFirstLetter(name, "_", " ")
        Assert.Equal("Motor speed", name)
        ' Each format takes the value at the same index, and the parts are joined with the
        ' separator. With the predicate, a value that fails it drops its part, so A=1 goes because
        ' 1 is not above 1.
        Assert.Equal("A=1 AND B=2", Tools.CreateFilter({"A={0}", "B={0}"}, {1, 2}, " AND "))
        Assert.Equal("B=2", Tools.CreateFilter({"A={0}", "B={0}"}, {1, 2}, " AND ", Function(o) CInt(o) > 1))
        ' One third is 33.3 %, kept as 33. A zero total gives 0 rather than an error.
        Assert.Equal(33, Tools.PercentByte(1, 3))
        Assert.Equal(0, Tools.PercentByte(1, 0))
        ' 27 is one past the 26 letters, so it wraps back to A.
        Assert.Equal("A", Tools.LetterForNumber(27))
        ' The first matching prefix wins: HTR at index 1 comes before H at index 2, and X does not
        ' match.
        Assert.Equal(1, Tools.IndexOfArrayStartWith("HTR02", {"X", "HTR", "H"}))
        Assert.True(Double.IsNaN(Tools.ForceConvertToDouble("abc")))
    End Sub

    <Fact>
    Public Sub BitsAreSetAndRead()
        Dim field As Integer = 0
        ' Bit 3 has the value 2^3 = 8. field is passed by reference and changed in place.
        Tools.ActiveBit(field, 3, True)
        Assert.Equal(8, field)
        Assert.True(Tools.BitActive(field, 3))
        Tools.ActiveBit(field, 3, False)
        Assert.False(Tools.BitActive(field, 3))
    End Sub

    <Fact>
    Public Sub GridIsWrittenAsCsvWithVisibleColumnsOnly()
        Dim path As String = IO.Path.GetTempFileName()
        Try
            ' The new-row line is turned off so it adds no empty CSV line. Column B is hidden to
            ' show that only visible columns are written.
            Using dgv As New DataGridView
                dgv.Columns.Add("A", "Name")
                dgv.Columns.Add("B", "Hidden")
                dgv.Columns.Add("C", "Value")
                dgv.Columns("B").Visible = False
                dgv.AllowUserToAddRows = False
                dgv.Rows.Add("x", "y", "1")
                Assert.True(Tools.CsvGrid(dgv, path))
            End Using
            ' The header uses the column texts, not their names. Fields are separated by
            ' semicolons and lines by CR LF, with no line break after the last row.
            Assert.Equal("Name;Value" & vbCrLf & "x;1", File.ReadAllText(path))
            Assert.False(Tools.CsvGrid(Nothing, path))
        Finally
            File.Delete(path)
        End Try
    End Sub

End Class

Public Class SyncAndErrorTests

    Private Class Counter
        Implements ISync
        Public Ticks As Integer
        Public Sub TimerTick() Implements ISync.TimerTick
            Ticks += 1
        End Sub
        Public Sub StopSync() Implements ISync.StopSync
        End Sub
    End Class

    ''' <summary>An object of another ISync, which SyncManager steps by its TimerTick alone.</summary>
    Private Class Connection
        Public Ticks As Integer
        Public Sub TimerTick()
            Ticks += 1
            ' Only the first tick fails, so the second tick shows whether the object is still
            ' stepped after its failure.
            If Ticks = 1 Then Throw New InvalidOperationException("link down")
        End Sub
    End Class

    <Fact>
    Public Sub TimerLoopStepsEveryRegisteredObjectEvenAfterAFailure()
        Dim conn As New Connection, page As New Counter
        ' lstSync is shared by the whole program, so the objects are taken out again in Finally to
        ' keep them out of later loops.
        SyncManager.lstSync.Add(conn)
        SyncManager.lstSync.Add(page)
        Try
            SyncManager.TimerTickLoop()
            SyncManager.TimerTickLoop()
            ' Both objects reach 2: the first object's failing tick neither stops the loop for the
            ' other object nor drops the failing object from the next loop.
            Assert.Equal(2, conn.Ticks)
            Assert.Equal(2, page.Ticks)
        Finally
            SyncManager.lstSync.Remove(conn)
            SyncManager.lstSync.Remove(page)
        End Try
    End Sub

    <Fact>
    Public Sub ErrorsAndActionsAreWrittenToTheWorkingFolder()
        Dim errors As String = Path.Combine(ErrorManager.WorkingFolder, ErrorManager.ERROR_FILE)
        Dim trace As String = Path.Combine(ErrorManager.WorkingFolder, ErrorManager.TRACE_FILE)
        ' A fresh GUID makes this run's entry distinct from text already in the shared log files.
        Dim mark As String = Guid.NewGuid.ToString

        ErrorManager.ProcessError(New InvalidOperationException(mark), "while testing")
        Assert.Contains("while testing", File.ReadAllText(errors))
        Assert.Contains(mark, File.ReadAllText(errors))

        ErrorManager.TraceAction("Tx: " & mark)
        Assert.Contains("Tx: " & mark, File.ReadAllText(trace))
        ' Clearing removes the trace file itself, not only its content.
        ErrorManager.ClearTraceFile()
        Assert.False(File.Exists(trace))
    End Sub

End Class

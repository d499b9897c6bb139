' Shared helpers with no instance state apart from a locked Random: conversions between strings,
' bytes and IP addresses, two-digit hex encoding, whole-file and block-wise file reading, bit
' fields, text formatting, and DataGridView CSV export and hit testing. Most methods catch
' exceptions, hand them to ErrorManager.ProcessError and return a neutral value such as False, -1,
' Nothing or an empty string, so callers test the result instead of catching. HexaStringBlock and
' BlockHexaString are the two directions of one hex format; BlockHexaString moves a caller-held
' offset forward, so one buffer can be filled across several calls.
Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports System.Drawing

Public NotInheritable Class Tools

    ''' <summary>
    ''' StringIP sizes its buffer from this, so it reads at most four dot-separated parts.
    ''' </summary>
    Public Const NB_BYTES_IP As UInt16 = 4

    ''' <summary>
    ''' Block length in bytes that CutFileInPieces uses when no size is given.
    ''' </summary>
    Public Const DEFAULT_BLOCK_SIZE As Integer = 1024

    Public Const HEXA_STR As String = "0123456789ABCDEF"

    ' Lease string for the DHCP. 
    Public Const DHCP_CODE As String = "DHCP"

    Public Const DEGREE_SIGN As String = "°"

    Public Const BASE_LETTER As String = "A"

    Public Const INSTEADOF_NULL As String = "---"

    Public Const PERCENT_UNIT As String = "%"

    ''' <summary>
    ''' FormatByteSize indexes this array with FileSizeUnitName ordinals, so its order must match
    ''' that enum.
    ''' </summary>
    Public Shared ReadOnly MEMORY_UNITS() As String = {"B", "kB", "MB", "GB"}

    Public Shared ReadOnly DateBase As New Date(1970, 1, 1)

    ''' <summary>
    ''' CInt accepts numbers and numeric strings and rounds, so "0.6" counts as positive; Nothing
    ''' converts to 0 and yields False, while text that does not convert is logged and also yields
    ''' False.
    ''' </summary>
    Public Shared Function IntIsPositive(obj_ As Object) As Boolean
        Try
            Return CInt(obj_) > 0
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the floor of log2 of the number, e.g. 1000 gives 9 because 2^9 = 512 &lt;= 1000 &lt;
    ''' 1024; zero and negatives return 0.
    ''' </summary>
    Public Shared Function PowerOf2(number_ As Integer) As Integer
        Try
            If number_ <= 0 Then Return 0
            Return CInt(Int(Math.Log(CDbl(number_)) / Math.Log(2)))
        Catch ex As Exception

        End Try
        Return 0
    End Function

    Public Shared Function StringIP(strIP_ As String) As IPAddress
        Try
            Dim bytIP() As Byte
            Dim IP() As String
            Dim intBoucle As Integer

            ReDim bytIP(NB_BYTES_IP - 1)

            IP = Split(strIP_, ".")
            For intBoucle = 0 To Math.Min(UBound(bytIP), UBound(IP))
                bytIP(intBoucle) = CByte(IP(intBoucle))
            Next

            Return New IPAddress(bytIP)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' IP_ is cleared first, so on any False return the caller sees Nothing rather than a stale
    ''' address.
    ''' </summary>
    Public Shared Function IPFromBytes(bytTab_() As Byte, startIndex_ As Integer, ByRef IP_ As IPAddress) As Boolean
        Const LEN_IP As Integer = 4
        Dim bytIP() As Byte = New Byte(LEN_IP - 1) {}
        IP_ = Nothing

        Try
            ' The bounds test runs before Array.Copy so a short array returns False without
            ' logging, e.g. length 6 with start 3 fails because 3 + 4 > 6.
            If bytTab_ Is Nothing OrElse startIndex_ < 0 OrElse startIndex_ + LEN_IP > bytTab_.Length Then Return False

            Array.Copy(bytTab_, startIndex_, bytIP, 0, LEN_IP)
            IP_ = New IPAddress(bytIP)

            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Returns the index of the first entry that str_ starts with, so order decides ties and an
    ''' empty entry matches everything; a Nothing array gives -1, and a Nothing str_ with a
    ''' non-empty array throws inside the Try and is logged before -1.
    ''' </summary>
    Public Shared Function IndexOfArrayStartWith(str_ As String, strTab_() As String) As Integer
        Dim i As Integer
        Try
            If strTab_ Is Nothing Then Exit Try
            For i = 0 To UBound(strTab_)
                If str_.StartsWith(strTab_(i)) Then Return i
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return -1
    End Function

    Public Shared Function StartsWithItemOfArray(str_ As String, strTab_() As String) As Boolean
        Return (IndexOfArrayStartWith(str_, strTab_) >= 0)
    End Function

    ' Comes from here : http://stackoverflow.com/questions/3419609/faster-way-to-decrease-memory-usage-of-process-currentprocess 
    Public Shared Sub SlimFast()
        Try
            'Don't try this at home, kids!!!
            Dim proc As Process = Process.GetCurrentProcess()
            ' Waiting for finalizers after the collection lets objects they release be reclaimed
            ' before the working-set call, which is made only on NT-family platforms.
            GC.Collect()
            GC.WaitForPendingFinalizers()

            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                'NT 
                API.SetProcessWorkingSetSize(proc.Handle, -1, -1)
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")

        End Try

    End Sub

    ''' <summary>
    ''' The file's raw bytes are copied as they are, with no hex text parsing; a blank or missing
    ''' name returns ERROR_FILE_NAME before any I/O, and any I/O failure returns ERROR_UNDEFINED
    ''' without logging.
    ''' </summary>
    Public Shared Function GetBytesFromHexadecimalFile(fileName_ As String, ByRef readValues_() As Byte) As FunctionStatusOfGettingBytesFromHexadecimalFile
        If String.IsNullOrWhiteSpace(fileName_) OrElse Not File.Exists(fileName_) Then Return FunctionStatusOfGettingBytesFromHexadecimalFile.ERROR_FILE_NAME

        Try
            Using FileStream As New IO.FileStream(fileName_, IO.FileMode.Open, IO.FileAccess.Read)
                ' An empty file gives ReDim (-1), an empty array; a length past Int32 makes CInt
                ' throw, which returns ERROR_UNDEFINED.
                ReDim readValues_(CInt(FileStream.Length - 1))
                FileStream.Read(readValues_, 0, Convert.ToInt32(FileStream.Length))
                FileStream.Close()
            End Using
        Catch
            Return FunctionStatusOfGettingBytesFromHexadecimalFile.ERROR_UNDEFINED
        End Try

        Return FunctionStatusOfGettingBytesFromHexadecimalFile.SUCCEED

    End Function

    ''' <summary>
    ''' The unit starts at the kilobyte entry, so the input is treated as a count of kilobytes: 2048
    ''' is divided once and becomes "2 MB", and values stop growing units at GB.
    ''' </summary>
    Public Shared Sub FormatByteSize(size_ As UInt32, ByRef formattedSize_ As String)
        Dim unit As Byte = FileSizeUnitName.KILOBYTE
        Do While size_ >= 1024UI AndAlso unit < FileSizeUnitName.GIGABYTE
            ' The / operator yields a Double that is rounded back into UInt32, to the nearest even
            ' value on a tie, so 1536 becomes 2 and 2560 becomes 2.
            size_ /= 1024I
            unit += 1
        Loop


        formattedSize_ = size_ & " " & MEMORY_UNITS(CInt(unit))
    End Sub

    ''' <summary>
    ''' Adds "s" only above 1, so 0 gives "0 file" and 3 gives "3 files"; a negative count or blank
    ''' name yields an empty string.
    ''' </summary>
    Public Shared Function Plurial(strName_ As String, intNb_ As Integer) As String
        If String.IsNullOrWhiteSpace(strName_) Then Return String.Empty
        If intNb_ < 0 Then Return String.Empty

        Return intNb_.ToString & " " & strName_ & If(intNb_ > 1, "s", "")
    End Function

    ''' <summary>
    ''' Two Nothing arrays count as equal, one Nothing against an array does not, and otherwise
    ''' lengths and then each byte must match.
    ''' </summary>
    Public Shared Function CompareBytesArray(bytTab1_() As Byte, bytTab2_() As Byte) As Boolean
        Dim i As Integer

        Try
            If bytTab1_ Is Nothing AndAlso bytTab2_ Is Nothing Then Return True
            If bytTab1_ Is Nothing OrElse bytTab2_ Is Nothing OrElse bytTab1_.Length <> bytTab2_.Length Then Return False
            For i = 0 To UBound(bytTab1_)
                If bytTab1_(i) <> bytTab2_(i) Then Return False
            Next
            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")

        End Try
        Return False

    End Function

    ''' <summary>
    ''' Returns fixed-size blocks in file order; a failure is logged and the blocks read so far are
    ''' returned.
    ''' </summary>
    Public Shared Function CutFileInPieces(fileName_ As String, Optional blockSize_ As Integer = DEFAULT_BLOCK_SIZE) As List(Of Byte())
        Dim cutFile As New List(Of Byte())
        Dim tmpByt() As Byte
        Dim readNB As Integer
        Try
            Using FS As FileStream = File.OpenRead(fileName_)
                Do
                    ReDim tmpByt(-1)
                    ' A new array is allocated on each pass because the list keeps references;
                    ' reusing one buffer would leave every entry pointing at the last block.
                    ReDim tmpByt(blockSize_ - 1)
                    readNB = FS.Read(tmpByt, 0, blockSize_)
                    If readNB > 0 Then cutFile.Add(tmpByt)
                Loop While readNB = blockSize_
                FS.Close()
            End Using
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return cutFile
    End Function


    ''' <summary>
    ''' Writes two uppercase hex digits per byte, e.g. {&amp;H01, &amp;HAB, &amp;HFF} with offset 1
    ''' gives "ABFF"; an offset at or past the end or a Nothing array gives an empty string.
    ''' </summary>
    Public Shared Function HexaStringBlock(bytTab() As Byte, Optional offset_ As Integer = 0, Optional nbBytes_ As Integer = -1) As String
        Dim intA, intB As Integer
        Dim str2 As String = String.Empty

        Try
            offset_ = Math.Max(offset_, 0)

            If bytTab Is Nothing OrElse bytTab.Length <= offset_ Then Exit Try


            If nbBytes_ < 0 Then nbBytes_ = bytTab.Length

            ' A negative nbBytes_ was replaced by the full length, and the Min clips the end to
            ' the last index, so either way reading stops at the array end.
            intB = Math.Min(offset_ + nbBytes_ - 1, UBound(bytTab))
            For intA = offset_ To intB
                str2 += HexaStringByte(bytTab(intA))
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return str2
    End Function

    ''' <summary>
    ''' Hex drops leading zeros, so single digits are padded, e.g. 10 gives "0A".
    ''' </summary>
    Public Shared Function HexaStringByte(byte_ As Byte) As String
        HexaStringByte = Hex(byte_)
        Do While Len(HexaStringByte) < 2
            HexaStringByte = "0" & HexaStringByte
        Loop
    End Function

    ''' <summary>
    ''' Parses two-digit hex pairs into bytTab_ from offset_ onward and advances offset_ ByRef; with
    ''' a 4-byte array, "0A1B" at offset 0 leaves offset 2 and returns False, then "2C3D" leaves
    ''' offset 4 and returns True.
    ''' </summary>
    Public Shared Function BlockHexaString(strBlock_ As String, ByRef bytTab_() As Byte, ByRef offset_ As Integer) As Boolean

        Try
            Dim LEN_BLOCK As Integer
            Dim lastIndex As Integer
            Dim indexOffset As Integer

            ' Integer division drops a trailing odd character, and lastIndex stops writes at the
            ' array end, so any extra pairs are ignored.
            LEN_BLOCK = strBlock_.Length \ 2
            lastIndex = Math.Min(UBound(bytTab_), offset_ + LEN_BLOCK - 1)

            indexOffset = offset_
            Do While offset_ <= lastIndex
                bytTab_(offset_) = Convert.ToByte(
                    strBlock_.Substring((offset_ - indexOffset) * 2, 2), 16)
                offset_ += 1
            Loop

            ' True means the buffer is full; after a bad hex pair the catch returns False with the
            ' earlier bytes already written and offset_ left at the failed index.
            Return (offset_ >= bytTab_.Length)

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try


        Return False
    End Function

    ''' <summary>
    ''' Matches the exact runtime type or a base class; since GetType always returns a concrete
    ''' class, an interface passed as typ_ never matches.
    ''' </summary>
    Public Shared Function CompareType(obj_ As Object, typ_ As System.Type) As Boolean
        Try
            If obj_ Is Nothing OrElse typ_ Is Nothing Then Return False

            Dim objType As System.Type = obj_.GetType

            Return objType.Equals(typ_) OrElse objType.IsSubclassOf(typ_)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    Public Delegate Function ValidityTest(obj_ As Object) As Boolean

    ''' <summary>
    ''' Formats each value with the format string at the same index, over the shorter array, skips
    ''' values the optional test rejects, and joins the rest; e.g. {"A={0}","B={0}"}, {1,2} and "
    ''' AND " give "A=1 AND B=2".
    ''' </summary>
    Public Shared Function CreateFilter(fmtTab_() As String, valTab_() As Object, sep_ As String, Optional ByVal ptfValid_ As ValidityTest = Nothing) As String

        Dim lstFilter As New List(Of String)

        CreateFilter = String.Empty

        Try
            ' Empty or Nothing arrays or an empty separator return the String.Empty set above; if
            ' every value is rejected, Join of an empty list is also empty.
            If fmtTab_ Is Nothing OrElse valTab_ Is Nothing OrElse (fmtTab_.Length * valTab_.Length = 0) OrElse String.IsNullOrEmpty(sep_) Then Exit Try

            Dim boucle As Integer
            For boucle = 0 To Math.Min(UBound(fmtTab_), UBound(valTab_))
                If ptfValid_ Is Nothing OrElse ptfValid_(valTab_(boucle)) Then lstFilter.Add(String.Format(fmtTab_(boucle), valTab_(boucle)))
            Next

            Return Join(lstFilter.ToArray(), sep_)

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return CreateFilter

    End Function

    ''' <summary>
    ''' Writes visible columns only, semicolon-separated, header line first and then one
    ''' CRLF-separated line per row; any exception is logged and returns False.
    ''' </summary>
    Public Shared Function CsvGrid(dgv_ As DataGridView, csvPath_ As String) As Boolean

        Dim stringGrid As String = String.Empty
        Dim headerStr As String = String.Empty
        Dim column As DataGridViewColumn
        Dim rowGrid As DataGridViewRow

        Try
            For Each column In dgv_.Columns
                If Not column.Visible Then Continue For
                If Not String.IsNullOrEmpty(headerStr) Then headerStr &= ";"
                headerStr &= column.HeaderText
            Next

            For Each rowGrid In dgv_.Rows
                For Each column In dgv_.Columns
                    If Not column.Visible Then Continue For
                    If Not String.IsNullOrEmpty(stringGrid) Then stringGrid &= ";"
                    ' FormattedValue gives the text as the grid displays it rather than the
                    ' underlying cell value.
                    stringGrid &= rowGrid.Cells(column.Name).FormattedValue.ToString
                Next

                headerStr &= vbCrLf & stringGrid
                stringGrid = String.Empty
            Next

            ' Encoding.UTF8 writes a byte order mark before the text.
            File.WriteAllText(csvPath_, headerStr, System.Text.Encoding.UTF8)

            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")

        End Try

        Return False

    End Function

    ''' <summary>
    ''' The invariant culture is tried first so "3.5" parses in any culture, then the current
    ''' culture.
    ''' </summary>
    Public Shared Function StrToDouble(strNb_ As String, ByRef dblNb_ As Double) As Boolean
        Try
            ' The last try handles comma-decimal cultures: "3.5" becomes "3,5". Nothing input
            ' ends in the catch and returns False.
            Return (Double.TryParse(strNb_, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, dblNb_) OrElse Double.TryParse(strNb_, dblNb_) OrElse Double.TryParse(strNb_.Replace(".", ","), dblNb_))
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Zero, NaN or infinite inputs return 0 instead of dividing.
    ''' </summary>
    Public Shared Function PercentByte(part_ As Double, total_ As Double) As Byte

        If total_ = 0 OrElse Double.IsNaN(total_) OrElse Double.IsNaN(part_) OrElse Double.IsInfinity(total_) OrElse Double.IsInfinity(part_) Then Return 0

        ' Takes the floor of the percentage and keeps its low 8 bits, so 50 of 200 gives 25, but
        ' 300 of 100 gives 300 And 255 = 44 and -10 of 100 gives 246.
        Return (CInt(Int(part_ * 100 / total_)) And 255)
    End Function

    ''' <summary>
    ''' Lowercases the whole string, optionally replaces, then uppercases the first character:
    ''' "HELLO_WORLD" with "_" and " " gives "Hello world".
    ''' </summary>
    Public Shared Sub FormatStringWithUpperCaseFirstLetter(ByRef string_ As String, charToReplace_ As String, replacementChar_ As String)
        If String.IsNullOrWhiteSpace(string_) Then Exit Sub
        string_ = string_.ToLower
        ' A whitespace-only charToReplace_, such as a single space, is skipped by this test and
        ' never replaced.
        If Not String.IsNullOrWhiteSpace(charToReplace_) Then
            string_ = string_.Replace(charToReplace_, replacementChar_)
        End If

        Dim chars() As Char = string_.ToCharArray()
        chars(0) = Char.ToUpper(chars(0))
        string_ = New String(chars)

    End Sub

    ''' <summary>
    ''' One shared Random serves all callers; the SyncLock below serializes access because Random is
    ''' not thread-safe.
    ''' </summary>
    Private Shared ReadOnly randNb As New Random

    Public Shared Sub GenerateRandomAlphabeticCapitalLetter(ByRef char_ As Char)
        Dim chars() As Char = "ABCDEFGHIJKLMNOPQRSTUVWXYZ".ToCharArray
        SyncLock randNb
            ' The upper bound of Next is exclusive, so the index ranges over all 26 letters.
            char_ = chars(randNb.Next(0, chars.Length))
        End SyncLock
    End Sub

    ''' <summary>
    ''' Returns True and the row under the point; when no row is hit, dgrPoint_ keeps its incoming
    ''' value and the result is False.
    ''' </summary>
    Public Shared Function GetGridRowAtPoint(dgv_ As DataGridView, X_ As Integer, Y_ As Integer, ByRef dgrPoint_ As DataGridViewRow, Optional fromDrag_ As Boolean = True) As Boolean

        Try
            Dim clIndex As Point

            If fromDrag_ Then
                ' With fromDrag_, X_ and Y_ are screen coordinates, as drag events supply, and are
                ' converted to the grid's client area before HitTest.
                clIndex = dgv_.PointToClient(New Point(X_, Y_))
            Else
                clIndex = New Point(X_, Y_)
            End If

            Dim ht As DataGridView.HitTestInfo = dgv_.HitTest(clIndex.X, clIndex.Y)

            If (ht.RowIndex >= 0 AndAlso ht.RowIndex <= dgv_.Rows.Count) Then
                dgrPoint_ = dgv_.Rows(ht.RowIndex)
                Return (Not dgrPoint_ Is Nothing)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function


    ''' <summary>
    ''' Copies address, gateway and mask; if either side is Nothing nothing is copied.
    ''' </summary>
    Public Shared Sub CloneEthernetSettings(ethSource_ As IEthernetSettings, ethTarget_ As IEthernetSettings)

        Try
            If ethSource_ Is Nothing OrElse ethTarget_ Is Nothing Then Exit Try

            With ethSource_
                ethTarget_.IPAddress = .IPAddress
                ethTarget_.IPGateway = .IPGateway
                ethTarget_.IPNetworkMask = .IPNetworkMask
            End With

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Maps 1 to "A" and 26 to "Z", wrapping so 27 gives "A" again; because of Abs, 0 gives "B".
    ''' </summary>
    Public Shared Function LetterForNumber(i As Integer) As String
        Return CStr(Chr(65 + (Math.Abs(i - 1) Mod 26)))
    End Function

    ''' <summary>
    ''' Force Conversion
    ''' </summary>
    Public Shared Function ForceConvertToDouble(obj_ As Object) As Double
        Dim db As Double = Double.NaN

        Try
            ' Nothing and DBNull return 0, while text that the current culture cannot parse falls
            ' through to NaN, so callers can tell empty from invalid.
            If obj_ Is Nothing OrElse IsDBNull(obj_) Then Return 0
            If Double.TryParse(obj_.ToString, db) Then Return db
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return Double.NaN
    End Function

    ''' <summary>
    ''' Tests one bit, e.g. field 5 (binary 101) with nBit_ 2 is True; Integer shifts use only the
    ''' low 5 bits of the count, so nBit_ 32 tests bit 0.
    ''' </summary>
    Public Shared Function BitActive(bitField_ As Integer, nBit_ As Byte) As Boolean
        Return (bitField_ And (1 << nBit_)) <> 0
    End Function

    ''' <summary>
    ''' Sets or clears one bit in place, e.g. field 5 with nBit_ 0 and active_ False becomes 4.
    ''' </summary>
    Public Shared Sub ActiveBit(ByRef bitField_ As Integer, nBit_ As Byte, active_ As Boolean)
        If active_ Then
            bitField_ = bitField_ Or (1 << nBit_)
        Else
            bitField_ = bitField_ And Not (1 << nBit_)
        End If

    End Sub

End Class

Imports System.IO

''' <summary>
''' Reports errors and traces actions the way a desktop program does: each entry is appended, with
''' its time, to a text file in WorkingFolder. Nothing here throws; a report that cannot be written
''' is dropped.
''' </summary>
Public Module ErrorManager

    Public Const ERROR_FILE As String = "Errors.log"
    Public Const TRACE_FILE As String = "Trace.log"

    Private ReadOnly objLock As New Object

    ''' <summary>
    ''' The program's folder for its own files, under the user's local application data; created
    ''' on first use.
    ''' </summary>
    Public ReadOnly Property WorkingFolder As String
        Get
            Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), Application.ProductName)
            Directory.CreateDirectory(folder)
            Return folder
        End Get
    End Property

    Public Sub ProcessError(ByVal ex_ As Exception, Optional ByVal msg_ As String = "")
        If ex_ Is Nothing Then Exit Sub
        Debug.WriteLine(ex_.ToString)
        WriteLine(ERROR_FILE, If(String.IsNullOrEmpty(msg_), "", msg_ & vbCrLf) & ex_.ToString)
    End Sub

    Public Sub TraceAction(action_ As String)
        WriteLine(TRACE_FILE, action_)
    End Sub

    Public Sub ClearTraceFile()
        Try
            SyncLock objLock
                File.Delete(Path.Combine(WorkingFolder, TRACE_FILE))
            End SyncLock
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Handler body for DataGridView.DataError: the grid's error is reported with the cell it
    ''' came from, and throwException_ says whether the grid throws it afterwards.
    ''' </summary>
    Public Sub ErrorGrid(sender As Object, e As DataGridViewDataErrorEventArgs, msg_ As String, throwException_ As Boolean)
        Try
            e.ThrowException = throwException_
            ProcessError(e.Exception, String.Format("{0} {1} row {2} column {3}", msg_, CType(sender, Control).Name, e.RowIndex, e.ColumnIndex).Trim)
        Catch
        End Try
    End Sub

    Private Sub WriteLine(fileName_ As String, text_ As String)
        Try
            SyncLock objLock
                File.AppendAllText(Path.Combine(WorkingFolder, fileName_), Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & text_ & vbCrLf)
            End SyncLock
        Catch
        End Try
    End Sub

End Module

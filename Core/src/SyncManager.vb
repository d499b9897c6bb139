''' <summary>
''' Drives every page and connection from the main form's timer. The list holds objects of both
''' ISync interfaces (Core's pages and tasks, CommGeneric's connections), each with a TimerTick.
''' </summary>
Public NotInheritable Class SyncManager

    Public Shared lstSync As New List(Of Object)

    ''' <summary>
    ''' Steps each registered object once, in order of registration. One that fails is reported
    ''' and the others still run.
    ''' </summary>
    Public Shared Sub TimerTickLoop()
        For Each obj As Object In lstSync.ToArray
            Try
                obj.TimerTick()
            Catch ex As Exception
                ErrorManager.ProcessError(ex)
            End Try
        Next
    End Sub

End Class

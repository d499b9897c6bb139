Imports Core

Partial Public Class DataSaveInFile

    ''' <summary>
    ''' Writes the commissioning report of a reader as the PDF file strPDFFile: the reader
    ''' (product and serial number, name, firmware, IP and Modbus addresses) and the date, then
    ''' the grids of its commissioned SAW sensors and of its PDD installation. A grid passed as
    ''' Nothing (its table is empty) is left out.
    ''' </summary>
    ''' <returns>True if the file is written.</returns>
    Public Shared Function EditCommitReport(DgvCommit As DataGridView, DgvInstall As DataGridView, strPDFFile As String, ObjHTR As Reader.HTR02) As Boolean
        Try
            Dim readerLines As New List(Of String) From {
                ObjHTR.ProductString & " " & ObjHTR.SNMain10Chars,
                Texts.CMP_CHTR_LBLHTRNAME & ": " & ObjHTR.TransceiverName,
                "Main firmware v" & ObjHTR.FWVersion}
            ' As the reader page shows it: a PDD firmware only for a PDD board that is alive.
            If ObjHTR.PDDStatus = "Alive" Then readerLines.Add("PDD firmware v" & ObjHTR.FWVersionPDD)
            readerLines.Add(Texts.CMP_CHTR_LBLIPADDRESS & ": " & ObjHTR.IPAddress)
            readerLines.Add(Texts.CMP_CHTR_LBLRS485ADDRESS & ": " & ObjHTR.ModbusAddressString)
            readerLines.Add(Now.ToString("G"))

            Return WriteCommitReport(strPDFFile, readerLines.ToArray(), DgvCommit, DgvInstall)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

End Class

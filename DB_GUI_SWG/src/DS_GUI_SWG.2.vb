' Records measure IDs per heater serial number into rows whose columns are named by antenna pair
' and channel. The latest row is filled until the target column is already set, and then a new row
' is started. Each new row calls CheckTableSize, which trims rows with negative MeaID once the
' table reaches NB_MAX_MEASURES_STORED.
Option Strict On
Option Explicit On

Imports Core

Partial Class DS_GUI_SWG
    Inherits System.Data.DataSet

    Partial Class HTR_PDD_MEASURESDataTable

        Public Function SetMeasure(ByVal snHTR_ As Integer, ByVal antPair_ As Byte, ByVal chnID_ As Byte, ByVal idMea_ As Integer) As Boolean
            Dim dr As HTR_PDD_MEASURESRow = Nothing
            Dim last As Integer
            Dim sign As String = "MeaAnt"

            Try
                ' Antenna pair 2 gives "MeaAnt2" followed by the PDD_CHANNELS entry for chnID_,
                ' and the result must be an existing column.
                sign &= antPair_.ToString("0") & PDD_CHANNELS(chnID_)
                last = Me.IDLastMeasure(snHTR_)
                ' Zero means this serial number has no previous row, so a new one is created.
                If last <> 0 Then
                    dr = Me.FindByMeaID(last)
                End If

                If dr Is Nothing OrElse Not dr.IsNull(sign) Then
                    dr = Me.NewHTR_PDD_MEASURESRow
                    dr.SN_HTR = snHTR_
                    Me.AddHTR_PDD_MEASURESRow(dr)

                    Me.CheckTableSize()
                End If

                dr(sign) = idMea_
                ' Commits every pending change in the table, not only this row.
                Me.AcceptChanges()

                Return True
            Catch ex As Exception
                ' Any failure, such as an unknown column name, is reported and makes the function
                ' return False.
                ErrorManager.ProcessError(ex, "")
            End Try

            Return False
        End Function

        Protected Sub CheckTableSize()
            Dim rows() As HTR_PDD_MEASURESRow
            Dim dr As HTR_PDD_MEASURESRow

            Try
                If Me.Count < NB_MAX_MEASURES_STORED Then Exit Sub

                rows = CType(Me.Select("MeaID < 0", "MeaID desc"), HTR_PDD_MEASURESRow())

                ' Keeps indices 0 to 50, so the 51 oldest rows are removed, never the newest row.
                ReDim Preserve rows(Math.Max(Math.Min(50, rows.Length - 2), -1))

                For Each dr In rows
                    Me.RemoveHTR_PDD_MEASURESRow(dr)
                Next
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

        Public ReadOnly Property IDLastMeasure(ByVal snHTR_ As Integer) As Integer
            Get
                Return DS_GUI_SWG.IDLastMeasure(Me, snHTR_)
            End Get
        End Property

    End Class

End Class

''' <summary>
''' Combines two labels, one for a phase name and one for a temperature, and exposes their text, the
''' phase label's alignment and a shared back colour as properties of the control itself. Each
''' accessor wraps the label access in Try, so a failure falls back to an empty string or centred
''' alignment instead of raising. Clicks on either label are passed on as clicks on the control.
''' </summary>
Public Class WorkPtLeg

    Public Overrides Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(value As Color)
            MyBase.BackColor = value
            ' The base colour is already set before this block, so it keeps the new value even if
            ' a label cannot take it.
            Try
                LblPhase.BackColor = value
                LblTemp.BackColor = value
            Catch
            End Try
        End Set
    End Property

    Property PhaseName As String
        Get
            Try
                Return LblPhase.Text
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            Try
                LblPhase.Text = value
            Catch ex As Exception
            End Try
        End Set
    End Property

    Property Temp As String
        Get
            Try
                Return LblTemp.Text
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            Try
                LblTemp.Text = value
            Catch ex As Exception
            End Try
        End Set
    End Property

    Property TextAlign As Drawing.ContentAlignment
        Get
            Try
                Return LblPhase.TextAlign
            Catch ex As Exception
                ' Centred alignment is returned when the phase label cannot be read.
                Return Drawing.ContentAlignment.MiddleCenter
            End Try
        End Get
        Set(value As Drawing.ContentAlignment)
            Try
                ' Only the phase label's alignment changes, and the temperature label keeps its
                ' own.
                LblPhase.TextAlign = value
            Catch
            End Try
        End Set
    End Property

    Private Sub Lbl_Click(sender As Object, e As EventArgs) Handles LblPhase.Click, LblTemp.Click
        ' The click is raised on the control itself, so handlers attached to it fire when the user
        ' clicks either label.
        OnClick(e)
    End Sub

End Class

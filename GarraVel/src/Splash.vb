''' <summary>
''' On load, fills the splash labels from the application's assembly info and settings.
''' </summary>
Public NotInheritable Class Splash

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info

            ' Compose full name
            LblProgName.Text = String.Concat(.Title, " for HTR02")

            'Compose Program Version and BetaVer Label
            LblProgVer.Text = "v" & .Version.Major & "." & .Version.Minor & "." & .Version.Build
            ' The beta label shows only when the IsBeta setting is True.
            LblBetaVer.Visible = My.Settings.IsBeta

        End With
    End Sub

End Class

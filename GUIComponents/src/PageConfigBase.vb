' Configuration-mode page base: GraphicLoadSAW updates the temperature unit and then sets
' Activated, and InformUserIfNotReady checks that flag so a derived page can show a warning box
' instead of running a feature.
Imports SAWSensor
Imports System.Windows.Forms

Public Class PageConfigBase
    Inherits HTRBasePage


    Public Const MSG_WAIT_FOR_MODE_CONFIG As String = _
        "This feature is only accessible in configuration mode," & vbCrLf & _
        " or the reader has not yet moved to configuration mode"


    Protected booWaitConfigMode As Boolean = False

    'check if the graphic is activated (user/config mode) 
    'if not inform user and returns true
    Protected Function InformUserIfNotReady() As Boolean
        ' A False result means "ready, go on"; a True result means the user was warned and the
        ' caller should stop.
        If Activated Then
            Return False
        Else
            MessageBox.Show(MSG_WAIT_FOR_MODE_CONFIG, _
                My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If
    End Function


    Protected Overrides Sub GraphicLoadSAW()
        UpdateTempUnit()
        Activated = True

    End Sub

    Protected Friend Overrides ReadOnly Property HTRMode() As SAWSensor.AlgoMode
        Get
            ' Reports configuration mode as this page's mode.
            Return AlgoMode.Config
        End Get
    End Property

End Class

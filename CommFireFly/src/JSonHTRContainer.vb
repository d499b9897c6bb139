' Wraps an HTR payload; MainTag reports the innermost tag, for example "BatteryLevel" for a
' ReadBattery payload, and "HTR" only when no payload is set.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports CommGeneric
Imports Core


<Serializable()> _
Public Class JSonHTRContainer
    Inherits JSonBase


    Public Const MAIN_TAG_HTR As String = "HTR"


    Public Sub New()
        _HTR = Nothing
    End Sub


    <Description("Get or set the HTR tag.")> _
    Public Property HTR As JSonHTRBase


    <Description("Get the main tag of the message.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            If HTR IsNot Nothing Then
                Return HTR.MainTag
            End If

            Return MAIN_TAG_HTR
        End Get
    End Property

End Class

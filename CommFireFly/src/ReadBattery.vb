' Asks for the battery level: BatteryLevel defaults to True and MainTag is "BatteryLevel", so
' inside JSonHTRContainer the message is identified as a battery reading.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports Core


<Serializable()>
Public Class ReadBattery
    Inherits JSonHTRBase

    Public Const BATTERY_MAIN_TAG As String = "BatteryLevel"


    Public Sub New()
        _BatteryLevel = True
    End Sub

    <Description("Get or set a value indicating if battery level must be retrieved.")>
    Public Property BatteryLevel As Boolean


    <Description("Get the main tag of the message.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return BATTERY_MAIN_TAG
        End Get
    End Property

End Class

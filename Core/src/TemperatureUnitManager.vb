''' <summary>
''' The temperature units the reader knows. The names are the strings of the reader's TempUnit
''' field; the values are the Tags of the configuration page's radio buttons.
''' </summary>
Public NotInheritable Class TemperatureUnitManager

    Public Enum TypeTempUnit As Byte
        Fahrenheit = 0
        Celsius = 1
        K = 2
    End Enum

    Public Shared Function TempUnitName(ByVal unit_ As TypeTempUnit) As String
        Select Case unit_
            Case TypeTempUnit.Fahrenheit
                Return "Fahrenheit (°F)"
            Case TypeTempUnit.Celsius
                Return "Celsius (°C)"
            Case Else
                Return "Kelvin (K)"
        End Select
    End Function

End Class

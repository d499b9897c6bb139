''' <summary>
''' Base of the SAW sensor and of the SAW sensors group: a name, a configured flag and the RF
''' antenna pair. Derived classes may keep these values in a data row and fall back on the
''' fields here.
''' </summary>
<Serializable()>
Public MustInherit Class SensorBase

    ''' <summary>
    ''' Name kept in memory.
    ''' </summary>
    Protected strName As String = String.Empty

    ''' <summary>
    ''' Configured flag kept in memory.
    ''' </summary>
    Protected booConfigured As Boolean = False

    ''' <summary>
    ''' Disable the sensor: it is no longer configured. Goes through the Configured property, so a
    ''' derived class stores the flag where it keeps it.
    ''' </summary>
    Public Overridable Sub Disable()
        Configured = False
    End Sub

    ''' <summary>
    ''' Get or set the name.
    ''' </summary>
    <System.ComponentModel.Description("Get or set the name.")>
    Public Overridable Property Name As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set a value indicating if the sensor is configured.
    ''' </summary>
    <System.ComponentModel.Description("Get or set a value indicating if the sensor is configured.")>
    Public Overridable Property Configured As Boolean
        Get
            Return booConfigured
        End Get
        Set(ByVal value As Boolean)
            booConfigured = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the RF antenna pair, 1 to 3 (AntennaPair.AntennaPairID), 0 when undefined.
    ''' </summary>
    <System.ComponentModel.Description("Get or set the RF antenna pair.")>
    Public MustOverride Property AntPair As Byte

End Class

Imports System.ComponentModel
Imports DB_GUI_SWG

''' <summary>
''' One SAW sensor as exchanged with the reader (READ SAW, SET_SAW). Its values are those of
''' SAWSensor.SetSAW: Resonator(0) carries the Rsn0 coefficients and Resonator(1) the Rsn1 ones.
''' </summary>
<Serializable()>
Public Class SetSAW

    ''' <summary>
    ''' Constructor, for the JSON serializer and object initializers.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructor from a SAW sensor data row.
    ''' </summary>
    Public Sub New(ByVal dtrSAW_ As DS_GUI_SWG.HTR_SAWRow)
        Dim saw As SetSAW = New SAWSensor(dtrSAW_).SetSAW
        If saw Is Nothing Then Exit Sub

        ID = saw.ID
        Configured = saw.Configured
        Name = saw.Name
        SN = saw.SN
        ProductID = saw.ProductID
        AntPair = saw.AntPair
        Resonator = saw.Resonator
    End Sub

    ''' <summary>
    ''' Write these values into a SAW sensor data row; nothing is done without a row.
    ''' </summary>
    Public Sub FillDataRow(ByVal dtrSAW_ As DS_GUI_SWG.HTR_SAWRow)
        If dtrSAW_ Is Nothing Then Exit Sub
        Dim saw As New SAWSensor(dtrSAW_)
        saw.SetSAW = Me
    End Sub

    <Description("Get or set the sensor ID.")>
    Public Property ID As Byte

    <Description("Get or set a value indicating if the sensor is configured.")>
    Public Property Configured As Boolean

    <Description("Get or set the user name of the sensor.")>
    Public Property Name As String = String.Empty

    <Description("Get or set the serial number.")>
    Public Property SN As String = String.Empty

    <Description("Get or set the product identifier.")>
    Public Property ProductID As UShort

    <Description("Get or set the RF antenna pair.")>
    Public Property AntPair As Byte

    <Description("Get or set the resonators' calibration coefficients.")>
    Public Property Resonator As Resonator()

End Class

Imports System.ComponentModel
Imports System.Web.Script.Serialization

''' <summary>
''' View class for the request for shifted phase calibration
''' </summary>
<Serializable()> Public Class Pubf0Shifted

    ''' <summary>
    ''' Get or set f0 shifted return value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    <Description("Get or set f0 shifted return value.")> _
    Public Property PhaseForShiftedCalib() As Byte
End Class

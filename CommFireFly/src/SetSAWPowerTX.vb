Imports System.ComponentModel

''' <summary>
''' When RF link is established, SetPowerTX is called to have the ORC instructing their TX powers with this command
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class SetSAWPowerTX
    Inherits JSonSAWBase
    ''' <summary>
    ''' Get or set the TX power of the reader
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the TX power of the reader.")> _
    Public Property TXPower() As Single
    Public Sub New()
        ' The power starts at 0, so an instance sends 0 until TXPower is assigned.
        Me.TXPower = 0
    End Sub

End Class

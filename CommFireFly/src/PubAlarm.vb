Imports System.ComponentModel

''' <summary>
''' Base class for a view class
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class PubAlarm

    ''' <summary>
    ''' Get or set the identifier of group / PDD in which alarm has been triggered
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the identifier of group / PDD in which alarm has been triggered.")> _
    Public Property ID() As Byte

    ''' <summary>
    ''' Get or set type of alarm in string form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set type of alarm in string form.")> _
    Public Overridable Property AlarmType() As String

    ''' <summary>
    ''' Get or set a value indicating if alarm is activated
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set a value indicating if alarm is activated.")> _
    Public Property Activated() As Boolean
End Class

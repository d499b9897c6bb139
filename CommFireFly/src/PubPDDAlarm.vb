Imports System.ComponentModel
Imports System.Web.Script.Serialization

''' <summary>
''' View class for alarm signal for a given PDD
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class PubPDDAlarm
    Inherits PubAlarm

    ''' <summary>
    ''' Alarm type for one PDD
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum PDDAlarmType As Byte
        ''' <summary>
        ''' The JSON carries the member name, so renaming Ratio or EPPC changes the exchanged
        ''' text.
        ''' </summary>
        Ratio = 0
        EPPC
    End Enum

    ''' <summary>
    ''' Get or set type of alarm in string form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set type of alarm in string form.")> _
    Public Overrides Property AlarmType() As String
        Get
            Return Me.AlarmTypeEnm.ToString
        End Get
        Set(ByVal value As String)
            ' An unknown or empty string sets Ratio (0), because TryParse's result is written
            ' back. Numeric text also parses.
            [Enum].TryParse(value, Me.AlarmTypeEnm)
        End Set
    End Property

    ''' <summary>
    ''' Get or set type of alarm in enumerated form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set type of alarm in enumerated form."), ScriptIgnore()> _
    Public Property AlarmTypeEnm() As PDDAlarmType
End Class

Imports System.ComponentModel
Imports System.Web.Script.Serialization

''' <summary>
''' View class for alarm signal for a group means
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class PubGroupAlarm
    Inherits PubAlarm

    ''' <summary>
    ''' Alarm type for a group of PDD
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum GroupAlarmType As Byte
        ''' <summary>
        ''' The JSON carries the member name, not the number. Renaming a member therefore
        ''' changes the text exchanged.
        ''' </summary>
        RFlink = 0
        DeviationWarning
        DeviationAlert
        OverheatWarning
        OverheatAlert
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
            ' An unknown or empty string sets RFlink (0), because TryParse's result is written
            ' back. Numeric text such as "3" also parses, even outside the listed members.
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
    Public Property AlarmTypeEnm() As GroupAlarmType
End Class

Imports System.ComponentModel
Imports System.Web.Script.Serialization

''' <summary>
''' Remote procedure to set time to HTR
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class SetTime
    ''' <summary>
    ''' New instance
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        'Initialize the time
        Me.HTRTime = Date.UtcNow
    End Sub

    ''' <summary>
    ''' Get the time in string form for sending to HTR
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get the time in string form for sending to HTR.")> _
    Public ReadOnly Property UTCTime() As String
        Get
            ' Only the 24-hour time of day is sent, and the date is dropped. The colons are
            ' quoted so they stay ':' in any culture. An HTRTime at 14:05:09 gives "14:05:09".
            Return Me.HTRTime.ToString("HH':'mm':'ss")
        End Get
    End Property

    ''' <summary>
    ''' Get or set the time to set to HTR
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the time to set to HTR."), ScriptIgnore()> _
    Public Property HTRTime() As Date
End Class

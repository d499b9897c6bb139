Imports System.ComponentModel

''' <summary>
''' Remote procedure call for set name to HTR
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class SetName
    Inherits JSonHTRBase

    ''' <summary>
    ''' New instance
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' The name starts as an empty string rather than Nothing, so an unset name is sent as
        ' "" and not null.
        Me.Name = String.Empty
    End Sub

    ''' <summary>
    ''' Get or set reader's name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set reader's name.")> _
    Public Property Name() As String
End Class

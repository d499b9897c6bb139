' Base types for the JSON payloads: MainTag defaults to empty and is excluded from serialization,
' and JSonHTRBase types the objects held under the HTR tag.
Imports System.ComponentModel
Imports System.Web.Script.Serialization


<Serializable()> _
Public MustInherit Class JSonBase

    Protected Sub New()
    End Sub


    <Description("Get the main tag of the message.")> _
    <ScriptIgnore()> _
    Public Overridable ReadOnly Property MainTag As String
        Get
            Return String.Empty
        End Get
    End Property

End Class


<Serializable()> _
Public MustInherit Class JSonHTRBase
    Inherits JSonBase

    Protected Sub New()
    End Sub

End Class

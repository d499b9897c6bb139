' Carries the identifier of a block to send, defaulting to zero.
Imports System.ComponentModel
Imports CommGeneric


<Serializable()> _
Public Class JSonBlock

    Public Sub New()
        BlockID = 0
    End Sub


    <Description("Get or set the identifier of the block to send.")> _
    Public Property BlockID As Int32

End Class

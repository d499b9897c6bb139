Imports Core
Imports System.Web.Script.Serialization

''' <summary>
'''   Class to manage publications feedbacks.
''' </summary>
<Serializable> Public Class PubValue
#Region " Fields "

    ''' <summary>
    ''' store values object.
    ''' </summary>
  Protected objPubHtr As PubHtr
#End Region ' Fields

#Region " Constructor "

    ''' <summary>
    '''   Constructor.
    ''' </summary>
    Public Sub New()

        ' Starts non-null, but the setter can still store Nothing.
        objPubHtr = New PubHtr()
    End Sub ' New

#End Region ' Constructor

#Region " Properties "

    ''' <summary>
    ''' Get or set value stored in object.
    ''' </summary>
    <ComponentModel.Description("Get or set the HTR parameter.")>
    Public Property HTR() As PubHtr
        Get
            Return objPubHtr
        End Get

        Set(objValue__ As PubHtr)
            ' HTR is the key JavaScriptSerializer writes, so renaming the property changes the
            ' JSON.
            objPubHtr = objValue__
        End Set
    End Property ' HTR

#End Region ' Properties
End Class ' PubValue

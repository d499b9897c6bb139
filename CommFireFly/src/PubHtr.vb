Imports Core
Imports System.Web.Script.Serialization

''' <summary>
'''   Class to manage publications feedbacks.
''' </summary>
<Serializable> Public Class PubHtr
#Region " Fields "

    ''' <summary>
    ''' store values object.
    ''' </summary>
  Protected objAlgo As PubAlgo
#End Region ' Fields

#Region " Constructor "

    ''' <summary>
    '''   Constructor.
    ''' </summary>
    Public Sub New()

        ' Starts non-null, but the setter can still store Nothing.
        objAlgo = New PubAlgo()
    End Sub ' New

#End Region ' Constructor

#Region " Properties "

    ''' <summary>
    ''' Get or set value stored in object.
    ''' </summary>
    <ComponentModel.Description("Get or set the algo publication object.")>
    Public Property ALGO() As PubAlgo
        Get
            Return objAlgo
        End Get

        Set(objValue__ As PubAlgo)
            ' ALGO is the key JavaScriptSerializer writes, so renaming the property changes the
            ' JSON.
            objAlgo = objValue__
        End Set
    End Property ' ALGO

#End Region ' Properties
End Class ' PubHtr

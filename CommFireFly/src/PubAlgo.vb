Imports Core


''' <summary>
'''   Class to encapsulate the algo.
''' </summary>
<Serializable> Public Class PubAlgo
#Region " Fields "

    ''' <summary>
    ''' Store informations on current install.
    ''' </summary>
  Protected objAlgoInstall As SetAlgoInstallCurrent
#End Region ' Fields

#Region " Constructor "

    ''' <summary>
    '''   Constructor.
    ''' </summary>
    Public Sub New()

        ' Starts non-null, but the setter can still store Nothing.
        objAlgoInstall = New SetAlgoInstallCurrent()
    End Sub ' New

#End Region ' Constructor

#Region " Properties "

    ''' <summary>
    '''   Get or set install value object.
    ''' </summary>
    <ComponentModel.Description("Get or set the algo install object.")>
    Public Property INSTALL() As SetAlgoInstallCurrent
        Get
            Return objAlgoInstall
        End Get

        Set(algoInstall__ As SetAlgoInstallCurrent)
            ' INSTALL is the key JavaScriptSerializer writes, so renaming the property changes the
            ' JSON.
            objAlgoInstall = algoInstall__
        End Set
    End Property ' INSTALL

#End Region ' Properties
End Class

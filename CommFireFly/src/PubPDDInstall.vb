Imports System.Web.Script.Serialization

''' <summary>
'''   Informations concerning the progression of the installation of a PDD probe.
''' </summary>
<Serializable> Public Class PubPDDInstall
#Region " Constants "

    ''' <summary>
    ''' A Value at or above this marks the progression complete, and larger values also count as
    ''' complete.
    ''' </summary>
    Public Const MAX_PROGRESS As Single = 100.0F
#End Region ' Constants

#Region " Constructor "
    ''' <summary>
    '''   Default constructor.
    ''' </summary>
  Public Sub New()

    ID = 0
  End Sub ' New

#End Region ' Constructor

#Region " Methods "

    ''' <summary>
    '''   String representing instance.
    ''' </summary>
    ''' <returns>
    '''   Represent instance.
    ''' </returns>
  Public Overrides Function ToString() As String

    ' Returns the progress type name, such as "ReferenceLevel", not the progress value.
    Return ProgressType
  End Function ' ToString

#End Region ' Methods

#Region " Properties "

    '''
    ''' <summary>
    '''   Get or set identifier of the PDD probe.
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set the identifier of the PDD probe.")> _
  Public Property ID() As Byte

    '''
    ''' <summary>
    '''   Get or set progress type in string form.
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set the progress type in string form.")> _
  Public Property ProgressType() As String
      Get
        ' ProgressType is the serialized form of the type. ProgressTypeEnm, Complete and the
        ' presentation string carry ScriptIgnore.
        Return ProgressTypeEnm.ToString()
      End Get

      Set(value As String)
          ' ProgressTypeEnm is passed ByRef as a property, so it is written back even when parsing
          ' fails, and TryParse then yields the default, BaseLevel. Unlike PubPDDMeasure.Chan, a
          ' bad string here resets the type.
          If [Enum].TryParse(value, ProgressTypeEnm) Then
          End If
      End Set

  End Property ' ProgressType

    '''
    ''' <summary>
    '''   Get or set progress value.
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set the value of progression.")> _
  Public Property Value() As Single

    '''
    ''' <summary>
    '''   Get or set progress type in enumerated form.
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set the progress type in enumerated form.")> _
  <ScriptIgnore> _
  Public Property ProgressTypeEnm() As PDDInstallType

    '''
    ''' <summary>
    '''   Get progress type presentation string.
    ''' </summary>
    '''
    <ComponentModel.Description("Get a presentation string of the progress type.")> _
  <ScriptIgnore> _
  Public ReadOnly Property ProgressTypePresentation() As String
      Get
          ' Inserts a space before "level": "BaseLevel" gives "Base level", and "ReferenceLevel"
          ' gives "Reference level".
          Return ProgressType.Replace("eLe", "e le")
      End Get
  End Property ' ProgressTypePresentation

    '''
    ''' <summary>
    '''   Get a value indicating if the progression is complete or not.
    ''' </summary>
    '''
    <ComponentModel.Description("Get a value indicating if progression is complete.")> _
  <ScriptIgnore> _
  Public ReadOnly Property Complete() As Boolean
      Get
          Return Value >= MAX_PROGRESS
      End Get
  End Property ' Complete

#End Region ' Properties

#Region " Enumerations "

    ''' <summary>
    '''   Progress types for installation of a PDD probe.
    ''' </summary>
  Public Enum PDDInstallType As Byte
    ''' <summary>
    '''   Installation of the base level. The progression is associated to the new base level.
    ''' </summary>
    BaseLevel = 0

    ''' <summary>
    '''   Installation of the reference level. The progression is associated to the new reference level.
    ''' </summary>
    ReferenceLevel = 1
  End Enum ' PDDInstallType

#End Region ' Enumerations

End Class ' PubPDDInstall

Imports System.ComponentModel

''' <summary>
''' Utilility class to create easily a string array.
''' </summary>
<Serializable> Public Class StringToSplit

#Region " Constants "
  ''' <summary>
  '''   Separator used for tab elements in publications -
  '''   For tab of state and others (ex.: 'Current item=SAW[4]/Temperature=28/dRatio=3.5') separator is slash
  ''' </summary>
  Public Const HTR_STRING_TAB_SEPARATOR As String = "/"

  ''' <summary>
  '''   Separator to string before split in HTR publications - For tab of state
  '''   (ex.: 'Current item=SAW[4]/Temperature=28/dRatio=3.5') separator is equal '=' in all other publications it is
  '''   under (:) , ex.: 'Calculation=6:33:3453'
  '''           'Reading=7:42:34343'
  ''' </summary>
  Public Const HTR_SETTER_SEPARATOR As String = "="

#End Region ' Constants

#Region " Fields"
  ''' <summary>
  '''   Stores the string to be splitted.
  ''' </summary>
  Protected strSplitted As String

  ''' <summary>
  '''   Stores array
  ''' </summary>
  Protected strTab As String()

#End Region ' Fields

#Region " Constructors "

  ''' <summary>
  '''   Default constructor.
  ''' </summary>
  Public Sub New()
      ' Starts with an empty array so item() works before InitStringTab is called.
      strTab = New String() {}
  End Sub ' New

  ''' <summary>
  '''   Constructor.
  ''' </summary>
  ''' <param name="strToSplit_">
  '''   String to be splitted.
  ''' </param>
  ''' <param name="strSeparator_">
  '''   Separator
  ''' </param>
  Public Sub New(strToSplit_ As String, Optional strSeparator_ As String = HTR_STRING_TAB_SEPARATOR)

      Me.New()
      ' Overridable call from the constructor: a derived override runs before that class's own
      ' field initializers.
      InitStringTab(strToSplit_, strSeparator_)
  End Sub ' New

#End Region 'Constructors

#Region " Methods "

  ''' <summary>
  '''   Get the state
  ''' </summary>
  ''' <param name="strToSplit_">
  '''   String to be splitted.
  ''' </param>
  ''' <param name="strSeparator_">
  '''   Separator
  ''' </param>
  Public Overridable Sub InitStringTab(strToSplit_ As String, Optional strSeparator_ As String = HTR_STRING_TAB_SEPARATOR)

      strSplitted = strToSplit_
      ' VB Split keeps empty entries, so "a//b" gives three items. Nothing or "" gives a single
      ' empty item.
      strTab = Split(strToSplit_, strSeparator_)
  End Sub ' InitStringTab

  ''' <summary>
  '''   Get string representing state.
  ''' </summary>
  ''' <returns>
  '''   The string representing the state.
  ''' </returns>
  Public Overrides Function ToString() As String

      ' Returns the text as given, not a string rejoined from strTab.
      Return strSplitted
  End Function ' ToString

#End Region ' Methods

#Region " Properties "

  ''' <summary>
  '''   Get the item n°index_ of the array of string.
  ''' </summary>
  ''' <returns>
  '''   The item of the array or an empty string.
  ''' </returns>
  ''' <param name="index_">
  '''   index of string to get.
  ''' </param>
  <Description("Get the item n°index_ of the array of string.")>
  Default ReadOnly Property item(index_ As Integer) As String
      Get
          ' Any index outside the array returns an empty string instead of throwing.
          If strTab IsNot Nothing AndAlso index_ >= 0 AndAlso index_ < strTab.Length Then
              Return strTab(index_)
          End If

          Return String.Empty
      End Get
  End Property ' item

#End Region ' Properties
End Class ' StringToSplit

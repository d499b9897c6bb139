Imports System.Text.RegularExpressions
Imports Core


''' <summary>
'''   Publication of the state of the HTR.
''' </summary>
<Serializable> Public Class PubState
    Inherits StringToSplit
#Region " Constants "

    Public Const CURRENT_ITEM_IDENTIFIER As String = "Current item"
    Public Const REGEX_SAW_ID = "SAW\[(\d+)\]"
#End Region ' Constants

#Region " Fields "

    ''' <summary>
    '''   Store the id of the current sensor.
    ''' </summary>
  Protected currentSAWSensorID As SByte = -1

#End Region ' Fields

#Region " Constructors "

    ''' <summary>
    '''   Default constructor.
    ''' </summary>
  Public Sub New()
    MyBase.New()
  End Sub ' New

    ''' <summary>
    '''   Constructor with value initilization.
    ''' </summary>
  Public Sub New(strState_ As String, strSeparator_ As String)
    MyBase.New(strState_, strSeparator_)
  End Sub ' New

#End Region ' Constructors

#Region " Methods "

  ''' <summary>
  ''' Only the last "/" element is examined. The id is read from it when it has the form "Current
  ''' item=SAW[n]".
  ''' </summary>
  Public Overrides Sub InitStringTab(strToSplit_ As String, Optional strSeparator_ As String = HTR_STRING_TAB_SEPARATOR)

    MyBase.InitStringTab(strToSplit_, strSeparator_)
    Try
      ' Split never returns an empty array, even for Nothing, so UBound is at least 0.
      Dim arrItem As String() = Split(strTab(UBound(strTab)), HTR_SETTER_SEPARATOR)

      ' An element that is exactly "Current item" with no "=" has no arrItem(1). The resulting
      ' exception is caught and the id keeps its previous value.
      If arrItem(0) = CURRENT_ITEM_IDENTIFIER Then
        'on previouse statement we check in string 'Current Item', the value for item at index 0 of subArrItem is 'Current Item'
        Dim match As Match = Regex.Match(arrItem(1), REGEX_SAW_ID)

        ' SAW[4] gives 4. A number above 127 overflows SByte; the exception is caught and the
        ' previous id is kept. The id is never reset to -1 when nothing matches.
        If (match IsNot Nothing AndAlso match.Success AndAlso match.Groups IsNot Nothing AndAlso match.Groups.Count > 1) Then
          'Current group(item at index 0 of match.Groups) is the string Saw[X] where X is Id of sensor current and item index number 1 is the value X  (group 1 of regex)
          currentSAWSensorID = Int(Val(match.Groups(1).Value))
        End If
      End If

    Catch ex As Exception
      ErrorManager.ProcessError(ex)
    End Try
  End Sub ' InitStringTab

#End Region ' Methods

#Region " Properties "

    ''' <summary>
    '''   Get id of current sensor.
    ''' </summary>
    '''
  Public ReadOnly Property IDOfCurrentSAWSensor() As SByte
    Get
      Return currentSAWSensorID
    End Get
  End Property ' IDOfCurrentSAWSensor

#End Region ' Properties
End Class

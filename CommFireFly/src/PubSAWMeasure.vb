Imports System.Web.Script.Serialization
Imports Core


''' <summary>
'''   Class to manage publications feedbacks.
''' </summary>
<Serializable> Public Class PubSAWMeasure
#Region " Constants "

    ''' <summary>
    '''   Constant for date format for HTR measurements.
    ''' </summary>
  Public Const DATE_FORMAT_HTR_MEASUREMENT As String = "MM'/'dd'/'yy HH':'mm':'ss"
#End Region ' Constants

#Region " Fields "

    ''' <summary>
    ''' Row of DtsGUI.SAW_MEASURES.
    ''' </summary>
  Protected dtrMeaSAW As DB_GUI_SWG.DS_GUI_SWG.SAW_MEASURESRow = Nothing
#End Region ' Fields

#Region " Constructor "

    ''' <summary>
    '''   Default constructor.
    ''' </summary>
  Public Sub New()

    CreateTuple()
  End Sub ' New

#End Region ' Constructor

#Region " Methods "

  ''' <summary>
    '''   Create new tuple to fill with data.
    ''' </summary>
  Protected Sub CreateTuple()

    Try
      ' The row is detached and joins SAW_MEASURES only in AddToTable. ValueMeasure starts as NaN,
      ' so an unset value reads back as NaN.
      dtrMeaSAW = DB_GUI_SWG.DSController.DtsGUI.SAW_MEASURES.NewSAW_MEASURESRow()
      dtrMeaSAW.ValueMeasure = Single.NaN
      ' Local time at construction, overwritten whenever Date_Time is set.
      dtrMeaSAW.Date_Time = DateTime.Now()
    Catch ex As Exception
      ErrorManager.ProcessError(ex)
    End Try
  End Sub ' CreateTuple

    ''' <summary>
    '''   Create a new tuple in the table DtsGUI.SAW_MEASURES with measure stored in the dtrMeaSAW. All in DtsGUI content are in local date/time and in dtrMeaSAW they are stored in UTC time zone.
    ''' </summary>
    ''' <returns>
    '''   Returns true if the measure is sucessfully added in the table otherwise fasle.
    ''' </returns>
  Public Function AddToTable(snHTR_ As Integer) As Boolean

    Try
      ' SN_HTR is written into the row before it is added, so the stored row and the
      ' HTR_SAW_MEASURES link carry the same serial.
      dtrMeaSAW.SN_HTR = snHTR_
      DB_GUI_SWG.DSController.DtsGUI.SAW_MEASURES.AddSAW_MEASURESRow(dtrMeaSAW)
      ' Returns the SetMeasure result. Any exception, including adding the same row twice, gives
      ' False.
      Return DB_GUI_SWG.DSController.DtsGUI.HTR_SAW_MEASURES.SetMeasure(snHTR_, ID, dtrMeaSAW.MeaID)

    Catch ex As Exception
      ErrorManager.ProcessError(ex)
    End Try

    Return False
  End Function ' AddToTable

#End Region ' Methods

#Region " Properties "

    ''' <summary>
    ''' Get or set the type of the measure.
    ''' </summary>
  <ComponentModel.Description("Get or set the type of measurement.")>
  Public Property Type() As String
    Get
      Try
        Return dtrMeaSAW.TypeMeasure

      Catch
        Return String.Empty
      End Try
    End Get

    Set(strType_ As String)
      Try
        ' Nothing or whitespace-only text is stored as an empty string.
        If String.IsNullOrWhiteSpace(strType_) Then strType_ = String.Empty
        dtrMeaSAW.TypeMeasure = strType_

      Catch
      End Try
    End Set
  End Property ' Type

    ''' <summary>
    ''' get or set the identifier of the sensor concerned by measure.
    ''' </summary>
    <ComponentModel.Description("Get or set the ID of the sensor concerned by the measurement.")>
  Public Property ID() As Byte
    Get
      Try
        Return dtrMeaSAW.ID_SAW

      Catch
        Return 0
      End Try
    End Get

        Set(byteID_ As Byte)
            Try
          dtrMeaSAW.ID_SAW = byteID_

            Catch
            End Try
        End Set
    End Property ' ID

    ''' <summary>
    ''' get or set the value of the measure.
    ''' </summary>
    <ComponentModel.Description("Get or set the value of the measurement.")>
  Public Property Temp() As Single
    Get
      Try
        Return dtrMeaSAW.ValueMeasure

      Catch
        Return Single.NaN
      End Try
    End Get

    Set(sngValue_ As Single)
      Try
        ' Math.Round works on Double, so the result converts back to Single: 28.46 gives 28.5.
        dtrMeaSAW.ValueMeasure = Math.Round(sngValue_, 1)

      Catch
      End Try
    End Set
  End Property ' Temp

    ''' <summary>
    ''' Get or set the value of the measure.
    ''' </summary>
    <ComponentModel.Description("Get or set the value of the measurement.")>
  Public Property Value() As Single
    Get
      ' Value and Temp share the ValueMeasure column, so setting either one sets both.
      Return Temp
    End Get

    Set(sngValue_ As Single)
      Temp = sngValue_
    End Set
  End Property ' Value

    ''' <summary>
    ''' Get or set the date of the measure in string form.
    ''' </summary>
    <ComponentModel.Description("Get or set the date of the measurement.")>
  Public Property Date_Time() As String
    Get
      Try
        ' Quoted separators keep "/" and ":" whatever the current culture. A DBNull date throws
        ' here and yields an empty string.
        Return dtrMeaSAW.Date_Time.ToString(DATE_FORMAT_HTR_MEASUREMENT)

      Catch
        Return String.Empty
      End Try
    End Get

    Set(strDateTime_ As String)
      Dim dteRes As DateTime = Nothing

      Try
        ' The reader format is tried first, with culture-dependent parsing as fallback. Text that
        ' neither accepts makes the date DBNull, and the getter then returns an empty string.
        If FireFlyTools.DateTimeParseFirefly(strDateTime_, dteRes) OrElse DateTime.TryParse(strDateTime_, dteRes) Then
          dtrMeaSAW.Date_Time = dteRes

        Else
          dtrMeaSAW.SetDate_TimeNull()
        End If

      Catch
      End Try
    End Set
  End Property ' Date_Time

    ''' <summary>
    ''' Get or set the score associated to the measurement.
    ''' </summary>
    <ComponentModel.Description("Get or set the score of the measurement.")>
  Public Property Score() As Byte
    Get
      Try
        Return dtrMeaSAW.Score

      Catch
        Return 0
      End Try
    End Get

    Set(bytScore_ As Byte)
      Try
        dtrMeaSAW.Score = bytScore_

      Catch
      End Try
    End Set
  End Property ' Score

    ''' <summary>
    ''' Get or set the RSSI parameter of measurement.
    ''' </summary>
    <ComponentModel.Description("Get or set the RSSI parameter of measurement.")>
  Public Property Rssi() As String
    Get
      Try
        Return dtrMeaSAW.Rssi

      Catch
        Return String.Empty
      End Try
    End Get

    Set(strRssi_ As String)
      Try
        dtrMeaSAW.Rssi = strRssi_

      Catch
      End Try
    End Set
  End Property ' Rssi

    ''' <summary>
    ''' Get or set the serial number of the HTR.
    ''' </summary>
    <ComponentModel.Description("Get or set reader's serial number.")>
  <ScriptIgnore> _
  Public Property SN_HTR() As Integer
    Get
      Try
        Return dtrMeaSAW.SN_HTR

      Catch
        Return 0
      End Try
    End Get

    Set(intSN_HTR_ As Integer)
      Try
        dtrMeaSAW.SN_HTR = intSN_HTR_

      Catch
      End Try
    End Set
  End Property ' SN_HTR

    ''' <summary>
    ''' Get presentation string for current object.
    ''' </summary>
    '''
    <ComponentModel.Description("Get presentation string for this instance.")>
  <ScriptIgnore> _
  Public ReadOnly Property FrameLog() As String
    Get
      ' Uses the getters, so unset fields show their fallbacks: a NaN value, an empty date and a
      ' score of 0.
      Return String.Format("[type] = {0}" & vbCrLf & "[ID] = {1}" & vbCrLf & "[value] = {2}" & vbCrLf & "[date time] = {3}" & vbCrLf & "score = {4}", Type, ID, Temp, Date_Time, Score)
    End Get
  End Property ' FrameLog

#End Region ' Properties
End Class ' PubSAWMeasure

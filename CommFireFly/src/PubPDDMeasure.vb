Imports System.Web.Script.Serialization
Imports Core
Imports SAWSensor

''' <summary>
'''   Class to manage publications feedbacks.
''' </summary>
Public Class PubPDDMeasure
#Region " Fields "

    ' Dataset tuples
    ' ##############
    ''' <summary>
    ''' Row of DtsGUI.PDD_MEASURES
    ''' </summary>
  Protected dtrMeasPDD As DB_GUI_SWG.DS_GUI_SWG.PDD_MEASURESRow = Nothing
#End Region ' Fields

#Region " Constructor "

    ''' <summary>
    '''   Default constructor.
    ''' </summary>
  Public Sub New()

    ' The row is created detached here. It joins PDD_MEASURES only when AddToTable runs, so
    ' property sets before that touch no table.
    CreateTuple()
  End Sub ' New

#End Region ' Constructor

#Region " Methods "

    ''' <summary>
    '''   Create new tuple to fill with data.
    ''' </summary>
  Protected Sub CreateTuple()

    Try
      dtrMeasPDD = DB_GUI_SWG.DSController.DtsGUI.PDD_MEASURES.NewPDD_MEASURESRow()
      ' RSSI and EPPC start as NaN, so a value never received reads back as NaN rather than 0.
      dtrMeasPDD.RSSI = Double.NaN
      dtrMeasPDD.EPPC = Double.NaN
      ' Arrival time is taken in UTC at construction, not when the row is added to the table.
      dtrMeasPDD.DateArrival = DateTime.UtcNow
    Catch ex As Exception
      ErrorManager.ProcessError(ex)
    End Try
  End Sub ' CreateTuple

    ''' <summary>
    '''   Add the tuple to the DtsGUI table.
    ''' </summary>
  Public Sub AddToTable()

    Try
      ' The row must be in the table before SetMeasure receives its MeaID. A second call throws
      ' because the row already belongs to the table, and the error goes to ErrorManager.
      DB_GUI_SWG.DSController.DtsGUI.PDD_MEASURES.AddPDD_MEASURESRow(dtrMeasPDD)
      DB_GUI_SWG.DSController.DtsGUI.HTR_PDD_MEASURES.SetMeasure(SN_HTR, ID, ChannelIDEnm, dtrMeasPDD.MeaID)
    Catch ex As Exception
      ErrorManager.ProcessError(ex)
    End Try
  End Sub ' AddToTable

#End Region ' Methods

#Region " Properties "

    '''
    ''' <summary>
    ''' Get or set identifier of the PDD device concerned by the measurement.
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set antenna pair number.")>
  Public Property ID() As Byte
    Get
      Try
        Return dtrMeasPDD.AntPair

      Catch
        ' Reading a column that is still DBNull throws in a typed row, so every getter here falls
        ' back to a default value instead.
        Return 0
      End Try
    End Get

    Set(value As Byte)
      Try
        dtrMeasPDD.AntPair = value

      Catch
      End Try
    End Set
  End Property ' ID

    '''
    ''' <summary>
    ''' Get or set string used for channel identifier
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set the channel in string form.")>
  Public Property Chan() As String
    Get
      Return ChannelIDEnm.ToString()
    End Get

    Set(value As String)
      Dim chan_ As Channel

      ' Parses into a local, so an unparsable string leaves the channel unchanged. Numeric strings
      ' also parse, even when they are not a defined Channel member.
      If [Enum].TryParse(value, chan_) Then
        ChannelIDEnm = chan_
      End If
    End Set
  End Property ' Chan

    '''
    ''' <summary>
    ''' Get or set ratio between SP/SR
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set Receive Strenght Signal Indicator value.")>
  Public Property Ratio() As Double
    Get
      Try
        ' Ratio is stored in the RSSI column.
        Return dtrMeasPDD.RSSI

      Catch
        Return 0
      End Try
    End Get

    Set(value As Double)
      Try
        ' Rounds to one decimal with banker's rounding: 3.46 becomes 3.5, and 0.25 becomes 0.2.
        dtrMeasPDD.RSSI = Math.Round(value, 1)

      Catch
      End Try
    End Set
  End Property ' Ratio

    '''
    ''' <summary>
    ''' Get or set estimated pulses per cycle
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set Estimated Pulses Per Cycle value.")>
  Public Property EPPC() As Double
    Get
      Try
        Return dtrMeasPDD.EPPC

      Catch
        Return 0
      End Try
    End Get

    Set(value As Double)
      Try
        dtrMeasPDD.EPPC = Math.Round(value, 1)

      Catch
      End Try
    End Set
  End Property ' EPPC

    '''
    ''' <summary>
    ''' Get or set quality factor.
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set quality factor value.")>
  Public Property Quality() As Integer
    Get
      Try
        Return dtrMeasPDD.Quality

      Catch
        Return 0
      End Try
    End Get

    Set(value As Integer)
      Try
        dtrMeasPDD.Quality = value

      Catch
      End Try
    End Set
  End Property ' Quality

    '''
    ''' <summary>
    ''' Get or set channel identifier in enumerated form
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set the channel in enumerated form.")>
  <ScriptIgnore> _
  Public Property ChannelIDEnm() As Channel
    Get
      Try
        Return CType(dtrMeasPDD.ChannelID, Channel)

      Catch
        ' Fallback used when the ChannelID column is DBNull.
        Return CType(1, Channel)
      End Try
    End Get

    Set(value As Channel)
      Try
        dtrMeasPDD.ChannelID = CType(value, Byte)

      Catch
      End Try
    End Set
  End Property ' ChannelIDEnm

    '''
    ''' <summary>
    '''   Get or set serial number of the HTR
    ''' </summary>
    '''
    <ComponentModel.Description("Get or set the Serial number of the HTR.")>
  <ScriptIgnore> _
  Public Property SN_HTR() As Integer
    Get
      Try
        Return dtrMeasPDD.SN_HTR

      Catch
        Return 0
      End Try
    End Get

    Set(snHtr As Integer)
      Try
        dtrMeasPDD.SN_HTR = snHtr

      Catch
      End Try
    End Set
  End Property ' SN_HTR

#End Region ' Properties
End Class ' PubPDDMeasure

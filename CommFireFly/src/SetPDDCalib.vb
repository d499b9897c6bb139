Imports SAWSensor
Imports System.ComponentModel
Imports System.Web.Script.Serialization

''' <summary>
''' Remote procedure call to set PDD calibration
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class SetPDDCalib
    ''' <summary>
    ''' PDD calib
    ''' </summary>
    ''' <remarks></remarks>
    Protected dtrPddCalib As DB_GUI_SWG.DS_GUI_SWG.PDD_INSTALLRow = Nothing

    ''' <summary>
    ''' Memorize that a field has been filled (used to know which field is filled when serialized)
    ''' </summary>
    ''' <remarks></remarks>
    Protected booFilled As Boolean = False

    ''' <summary>
    ''' New instance
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        'Create tuple
        Call Me.CreateTuple()
    End Sub

    ''' <summary>
    ''' New instance
    ''' </summary>
    ''' <param name="dtrPdd_">The PDD calibration</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal dtrPdd_ As DB_GUI_SWG.DS_GUI_SWG.PDD_INSTALLRow)
        'Store reference
        Me.dtrPddCalib = dtrPdd_
    End Sub

    ''' <summary>
    ''' Create a tuple for the table
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub CreateTuple()
        ' The row stays detached until AddToTable. If creation fails, dtrPddCalib stays
        ' Nothing and the getters return 0.
        Try
            'Instanciate a tuple
            Me.dtrPddCalib = DB_GUI_SWG.DSController.DtsGUI.PDD_INSTALL.NewPDD_INSTALLRow
        Catch objException As Exception
            'Error management
            Core.ErrorManager.ProcessError(objException, "")
        End Try
    End Sub

    ''' <summary>
    ''' Add a tuple to a datable
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AddToTable()
        ' The key is SN_HTR, ID and ChannelID. If a row with that key already exists, its
        ' calibration values are updated from this instance and this instance uses that row.
        Try
            'Check that such PDD calibration does not exists
            Dim dtrExisting As DB_GUI_SWG.DS_GUI_SWG.PDD_INSTALLRow = DB_GUI_SWG.DSController.DtsGUI.PDD_INSTALL.FindBySN_HTRIDChannelID(Me.SN_HTR, Me.ID, Me.ChannelID)
            If dtrExisting Is Nothing Then
                'Add to the table
                DB_GUI_SWG.DSController.DtsGUI.PDD_INSTALL.AddPDD_INSTALLRow(Me.dtrPddCalib)
            Else
                'Update the stored calibration and use it
                dtrExisting.Frequency = Me.dtrPddCalib.Frequency
                dtrExisting.Offset = Me.dtrPddCalib.Offset
                dtrExisting.BaseLevel = Me.dtrPddCalib.BaseLevel
                dtrExisting.RefLevel = Me.dtrPddCalib.RefLevel
                Me.dtrPddCalib = dtrExisting
            End If

            'Link to this instance
            Me.dtrPddCalib.BindObject = Me
        Catch objException As Exception
            'Error management
            Core.ErrorManager.ProcessError(objException, "")
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the RF frequency of calibration for the PDD probe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the RF frequency of calibration for the PDD probe.")> _
    Public Property Freq() As Single
        Get
            Try
                Return Me.dtrPddCalib.Frequency
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Single)
            ' The flag is set before the write, so Filled turns True even if storing the value
            ' fails. Only Freq, Offset, BaseLvl and RefLvl set it.
            Me.booFilled = True

            Try
                Me.dtrPddCalib.Frequency = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the offset for the PDD probe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the offset for the PDD probe.")> _
    Public Property Offset() As Int32
        Get
            Try
                Return Me.dtrPddCalib.Offset
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Int32)
            Me.booFilled = True

            Try
                Me.dtrPddCalib.Offset = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the base level
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the base level.")> _
    Public Property BaseLvl() As Double
        Get
            Try
                Return Me.dtrPddCalib.BaseLevel
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Double)
            Me.booFilled = True

            Try
                Me.dtrPddCalib.BaseLevel = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the reference level
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the reference level.")> _
    Public Property RefLvl() As Double
        Get
            Try
                Return Me.dtrPddCalib.RefLevel
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Double)
            Me.booFilled = True

            Try
                Me.dtrPddCalib.RefLevel = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the identifier of the HTR
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the identifier of the HTR."), ScriptIgnore()> _
    Public Property SN_HTR() As Int32
        Get
            ' SN_HTR, ID and ChannelID are ScriptIgnore and never come from JSON. Code must
            ' set all three before AddToTable, because they form the duplicate-check key.
            Try
                Return Me.dtrPddCalib.SN_HTR
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Int32)
            Try
                Me.dtrPddCalib.SN_HTR = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the identifier of the calibrated PDD probe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the identifier of the calibrated PDD probe."), ScriptIgnore()> _
    Public Property ID() As Byte
        Get
            Try
                Return Me.dtrPddCalib.ID
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Byte)
            Try
                Me.dtrPddCalib.ID = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the calibrated channel
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the calibrated channel."), ScriptIgnore()> _
    Public Property ChannelID() As Channel
        Get
            Try
                Return Me.dtrPddCalib.ChannelID
            Catch
            End Try

            ' Channel_Unknown is returned when there is no row or the read fails.
            Return Channel.Channel_Unknown
        End Get
        Set(ByVal value As channel)
            Try
                Me.dtrPddCalib.ChannelID = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get a value indicating if fields are filled in this object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get a value indicating if fields are filled in this object."), ScriptIgnore()> _
    Public ReadOnly Property Filled() As Boolean
        Get
            ' This stays False until one of the four calibration setters runs. The key fields
            ' never set it.
            Return Me.booFilled
        End Get
    End Property
End Class

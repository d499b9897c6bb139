''' <summary>
''' Operating modes of the reader's algorithm. The reader is asked for a mode by name (SET Mode)
''' and confirms it by publishing the same name, so the names below are the wire spelling.
''' UNKNOWN is the zero value, which a name that can't be parsed also gives.
''' </summary>
Public Enum AlgoMode

    ''' <summary>
    ''' No mode known: after a reset of the reader link, or an unparsable name.
    ''' </summary>
    UNKNOWN = 0

    ''' <summary>
    ''' Reader idle.
    ''' </summary>
    Idle

    ''' <summary>
    ''' Mode asked by the base page.
    ''' </summary>
    OperationnalMode

    ''' <summary>
    ''' Configuration pages (reader, SAW, PDD).
    ''' </summary>
    Config

    ''' <summary>
    ''' SAW commissioning page: the fast algorithm runs, and SAW measures are stored.
    ''' </summary>
    Install

    ''' <summary>
    ''' Asked before the SAW configuration is saved.
    ''' </summary>
    DIAG

    ''' <summary>
    ''' Asked before the PDD configuration is saved or the database uploaded.
    ''' </summary>
    SuperDebug

    ''' <summary>
    ''' Asked before a firmware update.
    ''' </summary>
    UPDATE

    ''' <summary>
    ''' PDD commissioning page.
    ''' </summary>
    AlgoPDD

    ''' <summary>
    ''' PDD quick view.
    ''' </summary>
    PDD

    ''' <summary>
    ''' SAW quick view: the MSE algorithm runs, and SAW measures are stored.
    ''' </summary>
    AM_SENSOR_QUICK_VIEW

    ''' <summary>
    ''' Synthesis page, reader not measuring.
    ''' </summary>
    Synthetizer

    ''' <summary>
    ''' Measure mode: the reader measures on its own. The HTR row's IsMeasuring expression tests
    ''' HTRMode = 'MEASURE', which this name matches (DataSet comparisons ignore case).
    ''' </summary>
    Measure

    ''' <summary>
    ''' Requested mode set after a lost link; no page asks for it, so the page's own mode is sent
    ''' again.
    ''' </summary>
    sensia

End Enum

''' <summary>
''' Scan modes of the reader's SAW installation algorithm, sent by name (SET ScanMode).
''' </summary>
Public Enum SAWScanMode

    ''' <summary>
    ''' No scan mode: with it, a focus request sends the focused SAW ID alone and leaves the mode.
    ''' </summary>
    UNKNOWN = 0

    ''' <summary>
    ''' Continuous scan.
    ''' </summary>
    Continuous

    ''' <summary>
    ''' Installation scan over every SAW.
    ''' </summary>
    INSTALL

    ''' <summary>
    ''' The reader passes through to the focused SAW: the mode after a focus, and after a
    ''' diagnostic loop. The SAW commissioning page can start a diagnostic from it.
    ''' </summary>
    SetSAWPassThrough

    ''' <summary>
    ''' Diagnostic loop on the focused SAW, measures not stored.
    ''' </summary>
    SetSAWDiagnosticLoopNoStore

End Enum

''' <summary>
''' PDD frequency bands. The values index DS_GUI_SWG.PDD_CHANNELS and are stored in the ChannelID
''' columns.
''' </summary>
Public Enum Channel As Byte
    LFB = 0
    MFB = 1
    HFB = 2
    Channel_Unknown = 3
End Enum

''' <summary>
''' Kind of a resonator.
''' </summary>
Public Enum ResonatorIndex As Byte
    ''' <summary>
    ''' Temperature resonator.
    ''' </summary>
    TEMP = 0
End Enum

''' <summary>
''' Result of reading one SAW sensor file. As in the other FunctionStatusOf enums, SUCCEED is
''' the only positive value.
''' </summary>
Public Enum FunctionStatusOfDeclaringNewSAWSensor As SByte
    SUCCEED = 1
    SAW_UNKOWN_ERROR = 0
    SAW_FILE_NOT_FOUND = -1
    SAW_PRODUCT_ID_INVALID = -2
    SAW_SERIAL_ID_INVALID = -3
    SAW_RSN_ID_INVALID = -4
    SAW_CALIB_ERROR = -5
    SAW_FREQUENCY_ERROR = -6
    ''' <summary>
    ''' The file's resonators don't match its product's resonator count.
    ''' </summary>
    FUNCTION_STATUS_GVD_NOT_CONSISTENT = -7
End Enum

''' <summary>
''' Result of loading the SAW sensor files of a folder.
''' </summary>
Public Enum ResultLoadGridSAW As SByte
    SUCCESSFUL = 1
    FAILED = 0
    ERROR_DIRECTORY_NOT_EXIST = -1
    NO_SAWSENSOR_IN_DIRECTORY = -2
End Enum

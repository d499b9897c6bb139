' Represents one SAW sensor as a thin wrapper over a row of the HTR_SAW table. Nearly every
' persistent property reads and writes a column of dtrSAW. When the row is missing or a column
' cannot be read, the accessor swallows the error and returns a fixed default: an empty string, 0,
' 8, False, UNDEFINED or the base-class value. The public constructor stores the row and then
' calls InitTuple, which pushes each column back through its setter so derived state is built,
' chiefly the Product setter filling frequency spans, images, resonator count, measurement type
' and dimensions. Images, spans, XMLFilePath and the measurement strings live only in memory and
' never reach the row. SetSAW converts the sensor to and from a transfer object carrying two
' resonators' coefficients, and Clone copies another sensor's state into this one through the same
' row-backed setters.
Imports Core
Imports DB_GUI_SWG
Imports System.Drawing
Imports System.Runtime.Serialization
Imports System.Web.Script.Serialization
Imports System.ComponentModel

<DataContract()> _
Public Class SAWSensor
    Inherits SensorBase
    Implements IIdentification

#Region "Members"

    Public Const SENSOR_FILE_EXTENSION As String = ".xml"

    ''' <summary>
    ''' These Shared strings are not ReadOnly, so an assignment anywhere in the program changes them
    ''' for every sensor at once.
    ''' </summary>
    Public Shared ITEM_TYPE_NAME As String = "SAW sensor"

    Public Shared FREQUENCY_UNIT As String = "Hz"

    Public Shared DIMENSION_UNIT As String = "mm"

    ''' <summary>
    ''' ReadOnly fixes only the array reference; individual elements can still be replaced at run
    ''' time, and every instance would see the change.
    ''' </summary>
    Public Shared ReadOnly ANTENNA_PAIR_NAMES() As String = New String() {"1A & 1B", "2A & 2B", "3A & 3B"}

    ''' <summary>
    ''' The CommitStatus property stores whatever string it is given and does not check it against
    ''' this two-entry list.
    ''' </summary>
    Public Shared ReadOnly COMMIT_STATUS() As String = New String() {"START COMMIT", "COMMISSIONED"}


    ''' <summary>
    ''' Backing field for Product. It is not a row column, so it only reflects the stored product
    ''' code after InitTuple has run the row's ProductID through the Product setter.
    ''' </summary>
    Protected product_ As SAWTools.SAWSensorProduct = SAWTools.SAWSensorProduct.UNDEFINED
    ''' <summary>
    ''' Set together with SAWSensorID_ by the Index setter, which keeps the ID field one above the
    ''' index. The public ID property reads the row, not this field.
    ''' </summary>
    Protected SAWSensorIndex_ As SAWTools.SAWSensorIndex = SAWTools.SAWSensorIndex.UNDEFINED
    Protected SAWSensorID_ As SAWTools.SAWSensorID = SAWTools.SAWSensorID.UNDEFINED
    Protected isEvaluating As Boolean = False
    Protected objSensorDiagnostic As New SAWDiagnosticValues
    Protected dteLastPub As Date

    ''SAW Sensor serial number
    Protected strSN As String = String.Empty

    ''' <summary>
    ''' Stores the data row associated to the sensor
    ''' </summary>
    Protected dtrSAW As DS_GUI_SWG.HTR_SAWRow = Nothing

#End Region

#Region "Constructeur"

    ''' <summary>
    ''' Sets Index, which also derives the ID field, and the antenna pair. No row is assigned here,
    ''' so row-backed properties, AntPair included, fall back to their defaults while dtrSAW is
    ''' Nothing.
    ''' </summary>
    Protected Sub New(ByVal index_ As SAWTools.SAWSensorIndex, ByVal antPair_ As Byte)
        Index = index_
        AntPair = antPair_
    End Sub


    ''' <summary>
    ''' Constructor must never be used!
    ''' </summary>
    Protected Sub New()

    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New(ByVal dtrSAW_ As DS_GUI_SWG.HTR_SAWRow)
        ' Chains to the parameterless constructor first, so base construction and field
        ' initializers are complete before the row is stored.
        MyClass.New()

        ' The row has to be in place before InitTuple, because InitTuple reads every value from
        ' dtrSAW. With Nothing, the first read throws, the error is reported, and all defaults
        ' stay as they are.
        dtrSAW = dtrSAW_

        InitTuple()
    End Sub

#End Region

#Region "Basic functions"

    ''' <summary>
    ''' Disable the current sensor (temperature)
    ''' </summary>
    Public Overrides Sub Disable()
        MyBase.Disable()

        Try
            ' Writing the empty coefficient set overwrites all six resonator columns of the row,
            ' so the calibration is discarded, not just hidden.
            CalibrationCoefficients = SAWTools.SAWCalibCoeffs.EmptyCalibCoeffs

            'Disable the sensor
            Name = String.Empty 'Discards the name: to avoid double name collision
            ' ResCount is zeroed before ProductID runs the Product setter. For a product value
            ' that setter does not list, ResCount stays 0; a listed value would set it again.
            ResCount = 0
            SN = String.Empty
            ' Goes through ProductID and then the Product setter, which recomputes both frequency
            ' spans for product value 0 and writes 0 into the row's ProductID column.
            ProductID = 0
            AntPair = 0

        Catch ex As Exception
            ' Nothing is rolled back: steps completed before a failure stay applied, and the
            ' remaining ones are skipped after the error is reported.
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Get a string that identify the sensor.
    ''' </summary>
    Public Overrides Function ToString() As String
        Try
            ' SN reads the row, and Name falls back to the base name when the row cannot be read.
            ' A sensor with serial A12 and name Left gives A12 Left, while a sensor without a row
            ' gives a leading space followed by the base name.
            Return SN & " " & Name
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return String.Empty
    End Function

    ''' <summary>
    ''' Check is objects are equal from ID
    ''' </summary>
    Public Overrides Overloads Function Equals(ByVal obj As Object) As Boolean
        ' On Error Resume Next makes a failed conversion skip to the next test instead of
        ' throwing. If all three tests fail or raise errors, the method reaches the final Return
        ' False.
        On Error Resume Next
        ' SAWSensor is tested first because it also implements IIdentification. Two sensors are
        ' equal when their row-backed IDs match.
        If TypeOf obj Is SAWSensor Then Return CType(obj, SAWSensor).ID = ID
        ' Other IIdentification objects are compared in byte form: an object whose ID is 3 equals
        ' a sensor whose row ID is 3.
        If TypeOf obj Is IIdentification Then Return CType(obj, IIdentification).ID = CByte(ID)
        ' A plain Byte is accepted too, so Equals(CByte(3)) is True for a sensor whose row ID is
        ' 3.
        If TypeOf obj Is Byte Then Return CByte(obj) = CByte(ID)

        Return False
    End Function

    ''' <summary>
    ''' Copy a sensor to this one
    ''' </summary>
    Public Overloads Function Clone(ByVal SAW_ As SAWSensor) As Boolean
        ' Returns True only when SAW_ is not Nothing and every assignment succeeds. It returns
        ' False for Nothing, and also after reporting an exception, in which case the assignments
        ' made before the failure remain.
        Try
            If Not SAW_ Is Nothing Then
                With SAW_
                    ' product_ is copied directly, bypassing the Product setter, so the spans,
                    ' images, counts and measurement type below are copied explicitly instead of
                    ' being derived again.
                    product_ = .product_
                    SAWSensorIndex_ = .SAWSensorIndex_
                    SAWSensorID_ = .SAWSensorID_
                    dteLastPub = .dteLastPub
                    ' strSN and strName are fields, while SN and Name read the row, so both are
                    ' copied.
                    strSN = .strSN
                    strName = .strName
                    ' These setters write into this sensor's own row, not the source's, so both
                    ' rows hold the same serial number and name afterwards. The Name setter also
                    ' trims the row copy and updates the base name.
                    SN = .SN
                    Name = .Name
                    XMLFilePath = .XMLFilePath
                    StaticImage = .StaticImage
                    MeasurementFrequencySpan = .MeasurementFrequencySpan
                    CalibrationFrequencySpan = .CalibrationFrequencySpan
                    ResCount = .ResCount
                    PhysicalMeasurement = .PhysicalMeasurement
                    PhysicalMeasurementImage = .PhysicalMeasurementImage
                    ' The coefficient setter copies the six values into this sensor's row columns.
                    ' ID, Configured, AntPair and Dimensions are not assigned here, so they keep
                    ' this sensor's own values.
                    CalibrationCoefficients = .CalibrationCoefficients
                End With
                Return True
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Pushes every value just read from the row back through its own property setter. The writes
    ''' leave the row as it was but trigger the setters' side effects, chiefly ProductID running the
    ''' Product setter and Name updating the base name.
    ''' </summary>
    Protected Function InitTuple() As Boolean
        Try
            With dtrSAW
                ID = .ID
                Configured = .Configured
                Name = .SAWName
                SN = .SN_SAW
                ' This assignment fills the spans, images, resonator count, measurement type and
                ' dimensions from the stored product code.
                ProductID = .ProductID
                AntPair = .AntPair
                If .IsPhaseCodeNull Then
                Else
                End If
                ' The six coefficients are read from the row and written back to the same six
                ' columns.
                CalibrationCoefficients = New SAWTools.SAWCalibCoeffs(.Rsn0f0, _
                                                                      .Rsn0CTF1, _
                                                                      .Rsn0CTF2, _
                                                                      .Rsn1f0, _
                                                                      .Rsn1CTF1, _
                                                                      .Rsn1CTF2)
            End With
        Catch ex As Exception
            ' A column that cannot be read, such as a DBNull in the typed row, stops the remaining
            ' steps and is reported to ErrorManager.
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

#End Region

#Region "Product"
    ''' <summary>
    ''' Get or set identifier of product type in number form.
    ''' </summary>
    <Description("Get or set identifier of product type in number form.")> _
    Public Property ProductID As UShort
        Get
            ' Returns the in-memory product_ converted to a number, not the row's ProductID
            ' column.
            Return Product
        End Get
        Set(ByVal value As UShort)
            ' Product is set before the row write, so the derived state is updated even when the
            ' row write then fails.
            Product = value

            Try
                ' The product code is mirrored to the row, which is where ProductString and the
                ' next InitTuple read it from.
                dtrSAW.ProductID = value
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set product type.
    ''' </summary>
    <Description("Get or set product type.")> _
    Public Property Product As SAWTools.SAWSensorProduct
        Get
            Return product_
        End Get
        Set(value As SAWTools.SAWSensorProduct)
            product_ = value

            ' Both frequency spans are recomputed from SAWTools on every assignment, for any
            ' product value, listed below or not.
            MeasurementFrequencySpan = SAWTools.GetMeasureFrequencySpan(Product)
            CalibrationFrequencySpan = SAWTools.GetCalibrationFrequencySpan(Product)

            ' Every listed product code receives the same static image, temperature measurement
            ' type and image, and the same three dimension values. A code that is not listed
            ' leaves those properties, and ResCount, as they were.
            Select Case Product
                Case SAWTools.SAWSensorProduct.TSAEV0101
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ' ResCount is the number of members of TemperatureResonatorIndex, so adding a
                    ' member to that enum changes the count for every listed product.
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0102
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0103
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0104
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0105
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0106
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0107
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0108
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0109
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0110
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0111
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0112
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0113
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0114
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV0115
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                ' Codes from here on form a second series, and each receives exactly the same
                ' values as the first series above.
                Case SAWTools.SAWSensorProduct.TSAEV1101
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1102
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1103
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1104
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1105
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1106
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1107
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1108
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1109
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1110
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1111
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1112
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1113
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1114
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
                Case SAWTools.SAWSensorProduct.TSAEV1115
                    StaticImage = My.Resources.TSAEV01XX_sta
                    ResCount = [Enum].GetValues(GetType(SAWTools.TemperatureResonatorIndex)).Length
                    PhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.TEMPERATURE
                    PhysicalMeasurementImage = My.Resources.Temperature32
                    Dimensions = New SAWTools.SAWSensorDimensions(34.0F, 21.0F, 34.0F)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Get or set product string.
    ''' </summary>
    <Description("Get or set product string.")>
    Public ReadOnly Property ProductString As String
        Get
            Try
                ' The lookup uses the row's ProductID column, not the in-memory product_, so the
                ' string follows whatever code the row holds.
                Dim sawType As DS_GUI_SWG.SAW_TYPERow = DSController.DtsGUI.SAW_TYPE.FindByProductID(dtrSAW.ProductID)

                If Not sawType Is Nothing Then
                    Return sawType.ProductString
                End If
            Catch

            End Try

            ' A missing SAW_TYPE entry, a missing sensor row or any other exception all end here
            ' with an empty string, and the exception is not reported.
            Return String.Empty
        End Get
    End Property

#End Region

#Region "IExSensorItem"

    ''' <summary>
    ''' Get or set XML file path (with extension).
    ''' </summary>
    <Description("Get or set XML file path (with extension).")> _
    Public Property XMLFilePath As String = String.Empty

    ''' <summary>
    ''' Get or set static image.
    ''' </summary>
    <Description("Get or set static image.")> _
    Public Property StaticImage As Image = Nothing

    ''' <summary>
    ''' Get or set measurement frequency span (Hz).
    ''' </summary>
    <Description("Get or set measurement frequency span (Hz).")> _
    Public Property MeasurementFrequencySpan As SAWTools.SAWSensorFrequencySpan

    ''' <summary>
    ''' Get or set calibration frequency span (Hz).
    ''' </summary>
    <Description("Get or set calibration frequency span (Hz).")> _
    Public Property CalibrationFrequencySpan As SAWTools.SAWSensorFrequencySpan

    ''' <summary>
    ''' Get or set index.
    ''' </summary>
    <Description("Get or set index.")> _
    Public Overloads Property Index As SAWTools.SAWSensorIndex
        Get
            Return SAWSensorIndex_
        End Get
        Set(value As SAWTools.SAWSensorIndex)
            SAWSensorIndex_ = value
            ' The ID field is kept one above the index: index 0 gives ID 1, and index 2 gives ID
            ' 3.
            SAWSensorID_ = CType(CByte(SAWSensorIndex_) + 1, SAWTools.SAWSensorID)
        End Set
    End Property


    ''' <summary>
    ''' Get or set ID.
    ''' </summary>
    <Description("Get or set ID.")> _
    Public Shadows Property ID As SAWTools.SAWSensorID
        Get
            Try
                ' Shadows the base ID with a row-backed value. When the row is missing or
                ' unreadable, the getter returns UNDEFINED.
                Return CType(dtrSAW.ID, SAWTools.SAWSensorID)
            Catch
            End Try
            Return SAWTools.SAWSensorID.UNDEFINED
        End Get
        Set(ByVal Value As SAWTools.SAWSensorID)
            Try
                ' The enum is narrowed to a Byte for the row column. A failed conversion or a
                ' missing row is swallowed, and the row keeps its previous ID.
                dtrSAW.ID = CByte(Value)
            Catch
            End Try
        End Set
    End Property


    ''' <summary>
    ''' Get the ID in byte form.
    ''' </summary>
    <Description("Get the ID in byte form.")> _
    Public ReadOnly Property IDByte As Byte
        Get
            ' Converts the row-backed ID to a Byte, the form compared by Equals for
            ' IIdentification and Byte arguments.
            Return CByte(ID)
        End Get
    End Property


    ''' <summary>
    ''' Get or set group ID.
    ''' </summary>
    <Description("Get or set group ID.")> _
    Public Property GroupID As Byte
        Get
            Try
                ' Read only from the row; 0 is returned when the row is missing or the column
                ' cannot be read.
                Return dtrSAW.GroupID
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Byte)

        End Set
    End Property


    ''' <summary>
    ''' Get or set the identification number of sensor in form of byte.
    ''' </summary>
    <Description("Get or set the identification number of sensor in form of byte.")> _
    Private Property IIdentification_ID As Byte Implements IIdentification.ID
        Get
            ' This explicit IIdentification.ID implementation is private, so callers reach it only
            ' through an IIdentification reference. Both directions go through the row-backed ID
            ' property.
            Return CByte(ID)
        End Get
        Set(value As Byte)
            ' The byte is converted straight to SAWSensorID and then written to the row by the ID
            ' setter.
            ID = CType(value, SAWTools.SAWSensorID)
        End Set
    End Property

#End Region

#Region "Resonator"

    ''' <summary>
    ''' Get or set resonator count.
    ''' </summary>
    <Description("Get or set resonator count.")> _
    Public Property ResCount As Byte = 2

#End Region

#Region "Physical measurement"

    ''' <summary>
    ''' Get or set physical measurement type.
    ''' </summary>
    <Description("Get or set physical measurement type.")> _
    Public Property PhysicalMeasurement As SAWTools.SupportedPhysicalMeasurement = SAWTools.SupportedPhysicalMeasurement.UNDEFINED

    ''' <summary>
    ''' Get or set image of physical measurement type.
    ''' </summary>
    <Description("Get or set image of physical measurement type.")> _
    Public Property PhysicalMeasurementImage As Image = Nothing

#End Region

#Region "CalibrationCoefficients"

    ''' <summary>
    ''' Get or set calibration coefficients.
    ''' </summary>
    <Description("Get or set calibration coefficients.")> _
    Public Property CalibrationCoefficients As SAWTools.SAWCalibCoeffs
        Get
            ' A new coefficients object is built from the six row columns on every read, so
            ' changing the returned object does not touch the row. Assign it back to store a
            ' change.
            Try
                With dtrSAW
                    Return New SAWTools.SAWCalibCoeffs(.Rsn0f0, _
                                                       .Rsn0CTF1, _
                                                       .Rsn0CTF2, _
                                                       .Rsn1f0, _
                                                       .Rsn1CTF1, _
                                                       .Rsn1CTF2)
                End With
            Catch
            End Try

            ' Returned when the row or any of the six columns cannot be read. SetSAW then fails on
            ' its first coefficient access and reports the error.
            Return Nothing
        End Get
        Set(value As SAWTools.SAWCalibCoeffs)
            Try
                With dtrSAW
                    ' The six columns are written in order. If value is Nothing, the first read
                    ' throws before any write, and the failure is swallowed.
                    .Rsn0f0 = value.Rsn0f0
                    .Rsn0CTF1 = value.Rsn0CTF1
                    .Rsn0CTF2 = value.Rsn0CTF2
                    .Rsn1f0 = value.Rsn1f0
                    .Rsn1CTF1 = value.Rsn1CTF1
                    .Rsn1CTF2 = value.Rsn1CTF2
                End With
            Catch
            End Try
        End Set
    End Property


#End Region

#Region "SN"

    ''' <summary>
    ''' Get or set serial number.
    ''' </summary>
    <Description("Get or set serial number.")> _
    Public Property SN As String
        Get
            Try
                ' The serial number is held only in the row's SN_SAW column; the strSN field is
                ' not consulted here.
                Return dtrSAW.SN_SAW
            Catch
            End Try

            Return String.Empty
        End Get
        Set(value As String)
            ' Null and whitespace-only input is stored as an empty string, so a value of three
            ' spaces becomes empty. Any other value is stored untrimmed, unlike Name, whose setter
            ' trims the row copy.
            If String.IsNullOrWhiteSpace(value) Then value = String.Empty

            Try
                dtrSAW.SN_SAW = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set dimensions (mm).
    ''' </summary>
    <Description("Get or set dimensions (mm).")> _
    Public Property Dimensions As SAWTools.SAWSensorDimensions = Nothing

#End Region

#Region "AntPair"

    ''' <summary>
    ''' Get or set RF antenna pair index.
    ''' </summary>
    <Description("Get or set RF antenna pair index.")> _
    Public Overrides Property AntPair As Byte
        Get
            Try
                ' Row-backed; 0 is returned when the row is missing or unreadable.
                Return dtrSAW.AntPair
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Byte)
            Try
                ' Any byte is accepted and written as is; no range check is made here.
                dtrSAW.AntPair = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get the name of the antenna pair used by this sensor.
    ''' </summary>
    <Description("Get the name of the antenna pair used by this sensor.")> _
    Public ReadOnly Property RFAntennaPairFullName As String
        Get
            ' The display name comes from SAWTools.AntennaPairName for the row-backed AntPair, not
            ' from this class's ANTENNA_PAIR_NAMES array.
            Return SAWTools.AntennaPairName(AntPair)
        End Get
    End Property

#End Region

#Region "Values"

    ''' <summary>
    ''' Get or set instant values.
    ''' </summary>
    <Description("Get or set instant values.")> _
    Public Property InstantValues As SAWTools.SAWSensorValues

    ''' <summary>
    ''' Get or set averaged values.
    ''' </summary>
    <Description("Get or set averaged values.")> _
    Public Property AveragedValues As SAWTools.SAWSensorValues

    ''' <summary>
    ''' Get or set RF link values.
    ''' </summary>
    <Description("Get or set RF link values.")> _
    Public Property RFLinkValues As SAWTools.SAWSensorRFLinkValues

    ''' <summary>
    ''' Get or set a value indicating if fast algo is installing this sensor.
    ''' </summary>
    <Description("Get or set a value indicating if fast algo is installing this sensor.")> _
    Public Property IsEvaluatingByFastAlgo As Boolean
        Get
            Try
                ' Stored in the row's FastAlgo column; False is returned when it cannot be read.
                Return dtrSAW.FastAlgo
            Catch
            End Try

            Return False
        End Get
        Set(ByVal value As Boolean)
            Try
                dtrSAW.FastAlgo = value
            Catch
            End Try
        End Set
    End Property


    <Description("")> _
    Public ReadOnly Property Found As Boolean
        Get
            ' Result reads the row, so without a row it gives UNDEFINED and Found is False.
            Return Result = SAWDiagnosticValues.SAWDiagnosticResult.FOUND
        End Get
    End Property

    <Description("")> _
    Public ReadOnly Property ImageFound As Image
        Get
            Try
                ' A null DiagImage column gives the Alarm32 resource directly. A missing row or
                ' another error is first reported to ErrorManager and then also gives Alarm32.
                If Not dtrSAW.IsDiagImageNull Then Return dtrSAW.DiagImage
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try

            Return My.Resources.Alarm32
        End Get
    End Property


    ''' <summary>
    ''' Gets the image of the curves corresponding to the phase chosen during the last successful diagnosis.
    ''' </summary>
    <Description("Gets the image of the curves corresponding to the phase chosen during the last successful diagnosis.")> _
    Public Property ImageDiag As Bitmap = Nothing

    ''' <summary>
    ''' Get or set the date and time of last pub received about this sensor.
    ''' </summary>
    <Description("Get or set the date and time of last pub received about this sensor.")> _
    Public Property DateLastPub As DateTime
        Get
            Try
                ' DateTime.MinValue is the value returned when no date can be read from the row.
                Return dtrSAW.DateLastPub
            Catch
            End Try

            Return DateTime.MinValue
        End Get
        Set(ByVal value As DateTime)
            Try
                dtrSAW.DateLastPub = value
            Catch

            End Try
        End Set
    End Property

#End Region

#Region "Serialization"

    ''' <summary>
    ''' Get or set data to send or receive about this SAW sensor.
    ''' </summary>
    <Description("Get or set data to send or receive about this SAW sensor.")> _
    Public Property SetSAW As SetSAW
        Get
            Try
                ' Resonator 0 carries the Rsn0 coefficients and resonator 1 the Rsn1 ones. Each
                ' CalibrationCoefficients access rebuilds the object from the row, six times in
                ' all.
                Return New SetSAW With {.ID = ID,
                                        .Configured = Configured,
                                        .Name = Name,
                                        .SN = SN,
                                        .ProductID = ProductID,
                                        .AntPair = AntPair,
                                        .Resonator = New Resonator() {New Resonator With {.DblF0 = CalibrationCoefficients.Rsn0f0, .DblCTF1 = CalibrationCoefficients.Rsn0CTF1, .DblCTF2 = CalibrationCoefficients.Rsn0CTF2}, _
                                                                      New Resonator With {.DblF0 = CalibrationCoefficients.Rsn1f0, .DblCTF1 = CalibrationCoefficients.Rsn1CTF1, .DblCTF2 = CalibrationCoefficients.Rsn1CTF2}}}
            Catch ex As Exception
                ' Without a row, CalibrationCoefficients returns Nothing and the first member
                ' access throws. The error is reported, and the getter then returns Nothing.
                ErrorManager.ProcessError(ex, "")
            End Try

            Return Nothing
        End Get
        Set(value As SetSAW)
            Try
                ' Values are applied in this order. If one assignment throws, the ones before it
                ' stay applied and the rest are skipped.
                With value
                    ID = .ID
                    Configured = .Configured
                    Name = .Name
                    SN = .SN
                    ' ProductID goes through the Product setter, so an incoming product code also
                    ' resets the spans, images, resonator count, measurement type and dimensions.
                    ProductID = .ProductID
                    AntPair = .AntPair

                    ' Coefficients are replaced only when at least two resonators arrive. Entries
                    ' past index 1 are ignored, and a shorter or missing array leaves the stored
                    ' coefficients unchanged.
                    If Not .Resonator Is Nothing AndAlso .Resonator.Length > 1 Then CalibrationCoefficients = New SAWTools.SAWCalibCoeffs(.Resonator(0).DblF0,
                                                                                                                                          .Resonator(0).DblCTF1,
                                                                                                                                          .Resonator(0).DblCTF2,
                                                                                                                                          .Resonator(1).DblF0,
                                                                                                                                          .Resonator(1).DblCTF1,
                                                                                                                                          .Resonator(1).DblCTF2)
                End With
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Set
    End Property

#End Region

#Region "ScriptIgnore"

    ''' <summary>
    ''' Get or set user name.
    ''' </summary>
    <Description("Get or set user name.")> _
    Public Overrides Property Name As String
        Get
            Try
                ' The row's name takes precedence; the base name is used only when the row cannot
                ' be read.
                Return dtrSAW.SAWName
            Catch
            End Try

            Return MyBase.Name
        End Get
        Set(ByVal value As String)
            Try
                ' Only the row copy is trimmed. A value with surrounding spaces is stored trimmed
                ' in the row, while the base class receives it exactly as passed.
                dtrSAW.SAWName = Trim(value)
            Catch
            End Try

            'To trigger ModuleRenamed event
            MyBase.Name = value
        End Set
    End Property


    ''' <summary>
    ''' Get or set a value indicating if the sensor is configured.
    ''' </summary>
    <Description("Get or set a value indicating if the sensor is configured.")> _
    Public Overrides Property Configured As Boolean
        Get
            Try
                ' Reads fall back to the base value, but writes go only to the row. With no row,
                ' the getter keeps returning the base value whatever is assigned.
                Return dtrSAW.Configured
            Catch
            End Try

            Return MyBase.Configured
        End Get
        Set(value As Boolean)
            Try
                dtrSAW.Configured = value
            Catch

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set SAW sensor modbus address.
    ''' </summary>
    <Description("Get or set SAW sensor modbus address.")> _
    <ScriptIgnore()> _
    Public ReadOnly Property ModbusAddress As Integer
        Get
            Try
                ' ScriptIgnore keeps this member out of JavaScriptSerializer output, and it is the
                ' only member in the class carrying that attribute. The value comes from the row,
                ' or 0 when unavailable.
                Return dtrSAW.ModbusAddress
            Catch
            End Try

            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Get or set selected phase for this SAW sensor.
    ''' </summary>
    <Description("Get or set selected phase for this SAW sensor.")> _
    Public Property PhaseCode As Byte
        Get
            Try
                ' 8 is returned when the column is null or the row is missing, so 8 is how callers
                ' see that no phase is stored.
                If Not dtrSAW.IsPhaseCodeNull Then Return dtrSAW.PhaseCode
            Catch
            End Try

            Return 8
        End Get
        Set(ByVal value As Byte)
            Try
                ' Values 0 to 7 are stored as given, while 8 or above clears the column to null.
                ' For example, setting 12 and then reading back gives 8.
                If value < 8 Then
                    dtrSAW.PhaseCode = value
                Else
                    'Set a null value
                    dtrSAW.SetPhaseCodeNull()
                End If
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set a value indicating if the SAW sensor is commissioned.
    ''' </summary>
    <Description("Get or set a value indicating if the SAW sensor is commissioned.")> _
    Public Property Commissioned As Boolean
        Get
            Try
                Return dtrSAW.Commissioned
            Catch
            End Try

            Return False
        End Get
        Set(ByVal value As Boolean)
            Try
                dtrSAW.Commissioned = value
            Catch
            End Try
        End Set
    End Property

    Public Property CommitStatus As String
        Get
            Try
                ' Any string is stored as given; it is not checked against COMMIT_STATUS.
                Return dtrSAW.CommitStatus
            Catch

            End Try

            Return String.Empty
        End Get
        Set(value As String)
            Try
                dtrSAW.CommitStatus = value
            Catch

            End Try
        End Set
    End Property

    ''' <summary>
    ''' "Gets or sets a value indicating whether the phase was forced to commission this SAW sensor"
    ''' </summary>
    <Description("Gets or sets a value indicating whether the phase was forced to commission this SAW sensor")>
    Public Property ForcedPhase As Boolean
        Get
            Try
                ' Row-backed flag; False is returned when the row cannot be read.
                Return dtrSAW.ForcedPhase
            Catch

            End Try

            Return False
        End Get
        Set(value As Boolean)
            Try
                dtrSAW.ForcedPhase = value
            Catch

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set the result of the diagnostic on the SAW sensor.
    ''' </summary>
    <Description("Get or set the result of the diagnostic on the SAW sensor.")> _
    Public Property Result As SAWDiagnosticValues.SAWDiagnosticResult
        Get
            Try
                ' The column's byte is converted to the result enum on read; UNDEFINED is returned
                ' when the row cannot be read.
                Return dtrSAW.DiagResult
            Catch
            End Try

            Return SAWDiagnosticValues.SAWDiagnosticResult.UNDEFINED
        End Get
        Set(ByVal value As SAWDiagnosticValues.SAWDiagnosticResult)
            Try
                ' Stored as a byte, so the enum value must lie between 0 and 255 for the write to
                ' succeed. A failure is swallowed, and the old result stays.
                dtrSAW.DiagResult = CByte(value)
            Catch
            End Try
        End Set
    End Property


    ''' <summary>
    ''' Get or set temperature in measure mode.
    ''' </summary>
    <Description("Get or set temperature in measure mode.")> _
    Public Property MeasTemp As Single
        Get
            Try
                ' MeasTemp and DiagTemp are separate row columns. Both read as 0 when unavailable,
                ' which looks the same as a genuine reading of 0.
                Return dtrSAW.MeasTemp
            Catch
            End Try

            Return 0.0!
        End Get
        Set(ByVal value As Single)
            Try
                dtrSAW.MeasTemp = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set temperature in installation mode.
    ''' </summary>
    <Description("Get or set temperature in installation mode.")> _
    Public Property DiagTemp As Single
        Get
            Try
                Return dtrSAW.DiagTemp
            Catch
            End Try

            Return 0.0!
        End Get
        Set(ByVal value As Single)
            Try
                dtrSAW.DiagTemp = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set last SAW temperature measurement in string form.
    ''' </summary>
    <Description("Get or set last SAW temperature measurement in string form.")> _
    Public Property Measurement As String = String.Empty
    ''' <summary>
    '''  Get or set last SAW temperature diagnostic. 
    ''' </summary>
    <Description("Get or set last SAW temperature diagnostic.")> _
    Public Property MeasureDiag As String = String.Empty

    ''' <summary>
    ''' Get the associated data row.
    ''' </summary>
    <Description("Get the associated data row.")> _
    Public ReadOnly Property Tuple As DS_GUI_SWG.HTR_SAWRow
        Get
            ' Returns the very row instance this sensor wraps, so writes made through it are seen
            ' by every row-backed property here.
            Return dtrSAW
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the phase on which a temperature correction was performed for this sensor
    ''' </summary>
    <Description("Gets or sets the phase on which a temperature correction was performed for this sensor")> _
    Public Property PhaseOffset As Byte
        Get
            Try
                ' 8 is returned when the row cannot be read.
                Return dtrSAW.PhaseOffset
            Catch
            End Try

            Return 8
        End Get
        Set(ByVal value As Byte)
            Try
                ' Values above 8 are clamped to 8, so 11 is stored as 8. Unlike PhaseCode, 8 is
                ' written as an actual value, not as null.
                dtrSAW.PhaseOffset = Math.Min(value, 8)
            Catch
            End Try
        End Set
    End Property

    Public Property OffsetTemp As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)
        End Set
    End Property

#End Region

End Class

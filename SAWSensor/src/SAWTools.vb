Imports System.IO
Imports System.Xml.Linq
Imports Core
Imports DB_GUI_SWG

''' <summary>
''' The SAW product catalogue (products, identifiers, frequency spans, coefficient sets) and the
''' loading of the SAW sensor files.
''' </summary>
Public NotInheritable Class SAWTools

    ''' <summary>
    ''' Handler told the result of each SAW sensor file loaded by LoadSawSensorsFromDirectory.
    ''' </summary>
    Public Delegate Sub DeclaringNewSAWSensorCallback(ByVal file_ As String, ByVal result_ As FunctionStatusOfDeclaringNewSAWSensor)

#Region "Enumerations"

    ''' <summary>
    ''' SAW products. The value is the product ID the reader and the sensor files use.
    ''' </summary>
    Public Enum SAWSensorProduct As UShort
        UNDEFINED = 0
        TSAEV0101 = &H101
        TSAEV0102 = &H102
        TSAEV0103 = &H103
        TSAEV0104 = &H104
        TSAEV0105 = &H105
        TSAEV0106 = &H106
        TSAEV0107 = &H107
        TSAEV0108 = &H108
        TSAEV0109 = &H109
        TSAEV0110 = &H10A
        TSAEV0111 = &H10B
        TSAEV0112 = &H10C
        TSAEV0113 = &H10D
        TSAEV0114 = &H10E
        TSAEV0115 = &H10F
        TSAEV1101 = &H1101
        TSAEV1102 = &H1102
        TSAEV1103 = &H1103
        TSAEV1104 = &H1104
        TSAEV1105 = &H1105
        TSAEV1106 = &H1106
        TSAEV1107 = &H1107
        TSAEV1108 = &H1108
        TSAEV1109 = &H1109
        TSAEV1110 = &H110A
        TSAEV1111 = &H110B
        TSAEV1112 = &H110C
        TSAEV1113 = &H110D
        TSAEV1114 = &H110E
        TSAEV1115 = &H110F
    End Enum

    ''' <summary>
    ''' Zero-based position of a SAW sensor on the reader; the sensor ID is the index plus one.
    ''' </summary>
    Public Enum SAWSensorIndex As Byte
        SAW1 = 0
        SAW2
        SAW3
        SAW4
        SAW5
        SAW6
        SAW7
        SAW8
        SAW9
        SAW10
        SAW11
        SAW12
        SAW13
        SAW14
        SAW15
        SAW16
        SAW17
        SAW18
        UNDEFINED
    End Enum

    ''' <summary>
    ''' SAW sensor IDs on a reader: 1 to 18, 0 when undefined.
    ''' </summary>
    Public Enum SAWSensorID As Byte
        UNDEFINED = 0
        SAW1 = 1
        SAW2
        SAW3
        SAW4
        SAW5
        SAW6
        SAW7
        SAW8
        SAW9
        SAW10
        SAW11
        SAW12
        SAW13
        SAW14
        SAW15
        SAW16
        SAW17
        SAW18
    End Enum

    ''' <summary>
    ''' Status of a SAW sensors group.
    ''' </summary>
    Public Enum SAWStatus As Byte
        OK = 0
    End Enum

    ''' <summary>
    ''' Physical value a SAW product measures.
    ''' </summary>
    Public Enum SupportedPhysicalMeasurement As Byte
        UNDEFINED = 0
        TEMPERATURE
    End Enum

    ''' <summary>
    ''' Resonators of a temperature SAW sensor; their number is the sensor's resonator count.
    ''' </summary>
    Public Enum TemperatureResonatorIndex As Byte
        Rsn0 = 0
        Rsn1 = 1
    End Enum

#End Region

#Region "Classes"

    ''' <summary>
    ''' Calibration coefficients of the two resonators: f0 (Hz), CTF1 and CTF2. They are the
    ''' HTR_SAW columns of the same names.
    ''' </summary>
    <Serializable()>
    Public Class SAWCalibCoeffs

        Public Sub New(ByVal rsn0f0_ As Double, ByVal rsn0CTF1_ As Double, ByVal rsn0CTF2_ As Double,
                       ByVal rsn1f0_ As Double, ByVal rsn1CTF1_ As Double, ByVal rsn1CTF2_ As Double)
            Rsn0f0 = rsn0f0_
            Rsn0CTF1 = rsn0CTF1_
            Rsn0CTF2 = rsn0CTF2_
            Rsn1f0 = rsn1f0_
            Rsn1CTF1 = rsn1CTF1_
            Rsn1CTF2 = rsn1CTF2_
        End Sub

        ''' <summary>
        ''' All six coefficients at zero, as for a disabled sensor.
        ''' </summary>
        Public Shared ReadOnly Property EmptyCalibCoeffs As SAWCalibCoeffs
            Get
                Return New SAWCalibCoeffs(0, 0, 0, 0, 0, 0)
            End Get
        End Property

        Public ReadOnly Property Rsn0f0 As Double
        Public ReadOnly Property Rsn0CTF1 As Double
        Public ReadOnly Property Rsn0CTF2 As Double
        Public ReadOnly Property Rsn1f0 As Double
        Public ReadOnly Property Rsn1CTF1 As Double
        Public ReadOnly Property Rsn1CTF2 As Double

    End Class

    ''' <summary>
    ''' Size of a SAW sensor, in SAWSensor.DIMENSION_UNIT.
    ''' </summary>
    <Serializable()>
    Public Class SAWSensorDimensions

        Public Sub New(ByVal length_ As Single, ByVal width_ As Single, ByVal height_ As Single)
            Length = length_
            Width = width_
            Height = height_
        End Sub

        Public ReadOnly Property Length As Single
        Public ReadOnly Property Width As Single
        Public ReadOnly Property Height As Single

    End Class

    ''' <summary>
    ''' A frequency band, in SAWSensor.FREQUENCY_UNIT.
    ''' </summary>
    <Serializable()>
    Public Class SAWSensorFrequencySpan

        Public Sub New(ByVal start_ As Double, ByVal stop_ As Double)
            Start = start_
            [Stop] = stop_
        End Sub

        Public ReadOnly Property Start As Double
        Public ReadOnly Property [Stop] As Double

    End Class

    ''' <summary>
    ''' Values measured by a SAW sensor.
    ''' </summary>
    <Serializable()>
    Public Class SAWSensorValues
    End Class

    ''' <summary>
    ''' Quality of the RF link to a SAW sensor.
    ''' </summary>
    <Serializable()>
    Public Class SAWSensorRFLinkValues
    End Class

#End Region

#Region "Catalogue"

    ''' <summary>
    ''' The 434 MHz ISM band (433.05 to 434.79 MHz), the reader's default RF band, taken for
    ''' every TSAEV product.
    ''' </summary>
    Private Shared ReadOnly ISM_434_MHZ_SPAN As New SAWSensorFrequencySpan(433050000.0, 434790000.0)

    ''' <summary>
    ''' Span with no frequency, for a product not in the catalogue.
    ''' </summary>
    Private Shared ReadOnly NO_SPAN As New SAWSensorFrequencySpan(0.0, 0.0)

    ''' <summary>
    ''' Name of an antenna pair, e.g. "1A &amp; 1B" for 1; empty for a pair that doesn't exist.
    ''' </summary>
    Public Shared Function AntennaPairName(ByVal AntPair As Byte) As String
        If AntPair >= 1 AndAlso AntPair <= SAWSensor.ANTENNA_PAIR_NAMES.Length Then Return SAWSensor.ANTENNA_PAIR_NAMES(AntPair - 1)
        Return String.Empty
    End Function

    ''' <summary>
    ''' Band in which the product measures.
    ''' </summary>
    Public Shared Function GetMeasureFrequencySpan(ByVal Product As SAWSensorProduct) As SAWSensorFrequencySpan
        If IsKnownProduct(Product) Then Return ISM_434_MHZ_SPAN
        Return NO_SPAN
    End Function

    ''' <summary>
    ''' Band in which the product's calibration frequencies f0 must lie.
    ''' </summary>
    Public Shared Function GetCalibrationFrequencySpan(ByVal Product As SAWSensorProduct) As SAWSensorFrequencySpan
        If IsKnownProduct(Product) Then Return ISM_434_MHZ_SPAN
        Return NO_SPAN
    End Function

    ''' <summary>
    ''' True for a SAW sensor ID a reader can hold (1 to 18).
    ''' </summary>
    Public Shared Function ValidSAWID(ByVal idSAW_ As Byte) As Boolean
        Return idSAW_ <> SAWSensorID.UNDEFINED AndAlso [Enum].IsDefined(GetType(SAWSensorID), idSAW_)
    End Function

    Private Shared Function IsKnownProduct(ByVal product_ As SAWSensorProduct) As Boolean
        Return product_ <> SAWSensorProduct.UNDEFINED AndAlso [Enum].IsDefined(GetType(SAWSensorProduct), product_)
    End Function

#End Region

#Region "SAW sensor files"

    ''' <summary>
    ''' Load every SAW sensor file (SAWSensor.SENSOR_FILE_EXTENSION) of a folder into the
    ''' SAW_SENSOR table. A file already loaded is replaced by its new content. The handler is told
    ''' the result of each file; a file that can't be read adds no row but doesn't stop the load.
    ''' </summary>
    ''' <param name="directory_">Folder of the SAW sensor files.</param>
    ''' <param name="callbackNewSAWResult_">Handler told each file's result; may be Nothing.</param>
    Public Shared Function LoadSawSensorsFromDirectory(ByVal directory_ As String, ByVal callbackNewSAWResult_ As DeclaringNewSAWSensorCallback) As ResultLoadGridSAW
        Try
            If String.IsNullOrWhiteSpace(directory_) OrElse Not Directory.Exists(directory_) Then Return ResultLoadGridSAW.ERROR_DIRECTORY_NOT_EXIST

            Dim files() As String = Directory.GetFiles(directory_, "*" & SAWSensor.SENSOR_FILE_EXTENSION)
            If files.Length = 0 Then Return ResultLoadGridSAW.NO_SAWSENSOR_IN_DIRECTORY

            For Each file_ As String In files
                Dim result As FunctionStatusOfDeclaringNewSAWSensor = DeclareNewSAWSensor(file_)
                If callbackNewSAWResult_ IsNot Nothing Then callbackNewSAWResult_(file_, result)
            Next

            Return ResultLoadGridSAW.SUCCESSFUL
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return ResultLoadGridSAW.FAILED
    End Function

    ''' <summary>
    ''' Read one SAW sensor file and put it in the SAW_SENSOR table. The file holds the product
    ''' ID, the serial number and one Resonator element per resonator, with the attributes of the
    ''' exchange format (f0 in Hz, CTF1, CTF2, numbers with a dot):
    ''' &lt;SAWSensor&gt;&lt;ProductID&gt;257&lt;/ProductID&gt;&lt;SN&gt;A1&lt;/SN&gt;
    ''' &lt;Resonator ID="0" f0="433920000" CTF1="-2.5E-05" CTF2="-3E-08"/&gt;
    ''' &lt;Resonator ID="1" f0="434420000" CTF1="-1.5E-05" CTF2="-3E-08"/&gt;&lt;/SAWSensor&gt;
    ''' </summary>
    Private Shared Function DeclareNewSAWSensor(ByVal file_ As String) As FunctionStatusOfDeclaringNewSAWSensor
        Try
            If Not File.Exists(file_) Then Return FunctionStatusOfDeclaringNewSAWSensor.SAW_FILE_NOT_FOUND

            Dim root As XElement = XDocument.Load(file_).Root

            'Product
            Dim productID As UShort
            If Not UShort.TryParse(CStr(root.Element("ProductID")), productID) OrElse Not IsKnownProduct(CType(productID, SAWSensorProduct)) Then Return FunctionStatusOfDeclaringNewSAWSensor.SAW_PRODUCT_ID_INVALID

            'Serial number
            Dim sn As String = CStr(root.Element("SN"))
            If String.IsNullOrWhiteSpace(sn) Then Return FunctionStatusOfDeclaringNewSAWSensor.SAW_SERIAL_ID_INVALID

            'Resonators, each at its own index
            Dim nbResonators As Integer = [Enum].GetValues(GetType(TemperatureResonatorIndex)).Length
            Dim elements As List(Of XElement) = root.Elements("Resonator").ToList()
            If elements.Count <> nbResonators Then Return FunctionStatusOfDeclaringNewSAWSensor.FUNCTION_STATUS_GVD_NOT_CONSISTENT

            Dim resonators(nbResonators - 1) As Resonator
            Dim span As SAWSensorFrequencySpan = GetCalibrationFrequencySpan(CType(productID, SAWSensorProduct))
            For Each element As XElement In elements
                Dim index As Byte
                If Not Byte.TryParse(CStr(element.Attribute("ID")), index) OrElse index >= nbResonators OrElse resonators(index) IsNot Nothing Then Return FunctionStatusOfDeclaringNewSAWSensor.SAW_RSN_ID_INVALID

                Dim f0, ctf1, ctf2 As Double
                If Not (Tools.StrToDouble(CStr(element.Attribute("f0")), f0) AndAlso
                        Tools.StrToDouble(CStr(element.Attribute("CTF1")), ctf1) AndAlso
                        Tools.StrToDouble(CStr(element.Attribute("CTF2")), ctf2)) Then Return FunctionStatusOfDeclaringNewSAWSensor.SAW_CALIB_ERROR
                If f0 < span.Start OrElse f0 > span.Stop Then Return FunctionStatusOfDeclaringNewSAWSensor.SAW_FREQUENCY_ERROR

                resonators(index) = New Resonator With {.DblF0 = f0, .DblCTF1 = ctf1, .DblCTF2 = ctf2}
            Next

            'Replace the row of the same file, if any
            With DSController.DtsGUI.SAW_SENSOR
                For Each row As DS_GUI_SWG.SAW_SENSORRow In .Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso file_.Equals(r("XMLFilePath"))).ToList()
                    row.Delete()
                Next
                Dim dtrSensor As DS_GUI_SWG.SAW_SENSORRow = .NewSAW_SENSORRow()
                dtrSensor.ProductID = CShort(productID)
                dtrSensor.SerialNumber = sn.Trim()
                dtrSensor.XMLFilePath = file_
                dtrSensor.Rsn0f0 = resonators(TemperatureResonatorIndex.Rsn0).DblF0
                dtrSensor.Rsn0CTF1 = resonators(TemperatureResonatorIndex.Rsn0).DblCTF1
                dtrSensor.Rsn0CTF2 = resonators(TemperatureResonatorIndex.Rsn0).DblCTF2
                dtrSensor.Rsn1f0 = resonators(TemperatureResonatorIndex.Rsn1).DblF0
                dtrSensor.Rsn1CTF1 = resonators(TemperatureResonatorIndex.Rsn1).DblCTF1
                dtrSensor.Rsn1CTF2 = resonators(TemperatureResonatorIndex.Rsn1).DblCTF2
                .AddSAW_SENSORRow(dtrSensor)
            End With

            Return FunctionStatusOfDeclaringNewSAWSensor.SUCCEED
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return FunctionStatusOfDeclaringNewSAWSensor.SAW_UNKOWN_ERROR
    End Function

#End Region

End Class

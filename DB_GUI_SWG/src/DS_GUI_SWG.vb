' Partial class extending the DS_GUI_SWG typed DataSet. It publishes the dataset schema and
' defines the computed columns of its PDD, HTR and SAW tables. Shared helpers build row filters
' and feed them to DataTable.Compute or Select to get last or first IDs, export rows to CSV and
' accept, reject or clear pending changes. Instance methods chain these helpers to export
' diagnostics and to purge or reinitialise one HTR box or all of them. Nearly every helper reports
' exceptions through ErrorManager.ProcessError and then returns a neutral value (0, an empty
' string or False) instead of throwing.
Imports Core
Imports Core.CommonConstants
Imports Core.CommonSQLstr
Imports System.IO

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' Returns a complex type whose only particle is an xs:any in the dataset's namespace, and
        ' registers the dataset schema in xs unless an identical schema is already there.
        Dim ds As DS_GUI_SWG = New DS_GUI_SWG()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only schemas with the same target namespace can be duplicates, so the byte comparison
        ' runs only when xs already holds that namespace.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The dataset schema is serialised once into s1; each candidate is serialised into
                ' s2, and SetLength(0) clears s2 before every reuse.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different serialised length cannot match, so the byte-by-byte
                    ' scan runs only on equal lengths.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads both streams together while their bytes agree; a mismatch stops
                        ' the loop before s1 reaches its end.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched. The type is then
                        ' returned without adding the schema a second time.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' No identical schema was found, so the dataset schema is added before the type is
        ' returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitExpressions()
        ' The label switches on Enabled first, then on Calibrated; for example ID 3, Enabled true
        ' and Calibrated false give "PROBE ANTENNA 3 NOT CALIBRATED", and Enabled false gives
        ' "PROBE ANTENNA 3 DISABLED".
        Me.PDD_COMMIT.ProbeLabelColumn.Expression = "'PROBE ANTENNA ' + Convert(ID, System.String) + IIf(Enabled, IIf(Calibrated"& _ 
            ", '', ' NOT') + ' CALIBRATED', ' DISABLED')"
        Me.PDD_COMMIT.CalibratedColumn.Expression = "Base and Ref"
        ' Parent without a relation name only resolves when PDD_COMMIT has a single parent
        ' relation. Adding another parent relation would make this expression ambiguous.
        Me.PDD_COMMIT.EnabledColumn.Expression = "Parent.Enabled"
        Me.PDD_COMMIT.BtnRefEnabledColumn.Expression = "Base and Enabled"
        ' These four columns copy the linked PDD_MEASURES row through the named relation. The
        ' relation names must exist when the expressions are set, or ADO.NET rejects them.
        Me.PDD_LASTMEASURE.RSSIColumn.Expression = "Parent(PDD_MEASURES_PDD_LASTMEASURE).RSSI"
        Me.PDD_LASTMEASURE.EPPCColumn.Expression = "Parent(PDD_MEASURES_PDD_LASTMEASURE).EPPC"
        Me.PDD_LASTMEASURE.QualityColumn.Expression = "Parent(PDD_MEASURES_PDD_LASTMEASURE).Quality"
        Me.PDD_LASTMEASURE.DateArrivalColumn.Expression = "Parent(PDD_MEASURES_PDD_LASTMEASURE).DateArrival"
        ' MeaID is the smallest MeaID among the child rows of PDD_LASTMEASURE_PDD_MEASURES; with
        ' no child row the aggregate gives null.
        Me.PDD_LASTMEASURE.MeaIDColumn.Expression = "MIN(Child(PDD_LASTMEASURE_PDD_MEASURES).MeaID)"
        Me.PDD_LASTMEASURE.CalibratedColumn.Expression = "Parent(PDD_COMMIT_PDD_LASTMEASURE).Calibrated"
        ' Convert(13) and Convert(10) insert CR LF, so the text spans two lines. The PDD serial is
        ' shown only when PDDStatus equals 2; otherwise the second line reads "No PDD board".
        Me.HTR.SNConcatColumn.Expression = "'Main: ' + SNMain10Chars + Convert(13, System.Char) + Convert(10, System.Ch"& _ 
            "ar) + IIf(PDDStatus = 2, 'PDD: ' + SNPDD10Chars, 'No PDD board')"
        Me.HTR.AddressConcatColumn.Expression = "'IP: ' + IPaddress + Convert(13, System.Char) + Convert(10, System.Char) +"& _ 
            " 'Modbus: @' + Convert (ModbusNetworkAddress, System.String)"
        Me.HTR.IsMeasuringColumn.Expression = "HTRMode='MEASURE'"
        Me.HTR.ImageColumn.Expression = "Parent.Image"
        Me.HTR.FWConcatColumn.Expression = "'Main: v' + FWVersion + Convert(13, System.Char) + Convert(10, System.Char)"& _ 
            " + IIf(PDDStatus = 2, 'PDD: v' + FWVersionPDD, '---')"
        ' ISNULL turns the missing minimum of an HTR with no SAW measure into 0, so the chart
        ' filter below always has a number to add to.
        Me.HTR.IDLastMeaSAWColumn.Expression = "ISNULL(MIN(Child(HTR_HTR_SAW_MEASURES).MeaID), 0)"
        ' Builds a filter string rather than a value. For example, SNMain 1234, IDLastMeaSAW -5
        ' and a null NbSAWMeasShown give "SN_HTR = 1234 AND MeaID <= 5", because -5 + 10 = 5.
        Me.HTR.SAWChartFilterColumn.Expression = "'SN_HTR = ' + CONVERT(SNMain, System.String) + ' AND MeaID <= ' + CONVERT(I"& _ 
            "DLastMeaSAW + ISNULL(NbSAWMeasShown, 10), System.String)"
        ' Yields "AVAILABLE" only when SocketClientConnectState is exactly 'DISCONNECTED'; any
        ' other state, including null, gives "NOT AVAILABLE".
        Me.HTR.HTRAvailableColumn.Expression = "IIf(SocketClientConnectState='DISCONNECTED','','NOT ') + 'AVAILABLE'"
        Me.HTR.IDLastMeaPDDColumn.Expression = "ISNULL(MIN(Child(HTR_HTR_PDD_MEASURES).MeaID), 0)"
        ' Same pattern as the SAW chart filter but based on IDLastMeaPDD. It adds the same
        ' NbSAWMeasShown count, defaulting to 10.
        Me.HTR.PDDChartFilterColumn.Expression = "'SN_HTR = ' + CONVERT(SNMain, System.String) + ' AND MeaID <= ' + CONVERT(I"& _ 
            "DLastMeaPDD + ISNULL(NbSAWMeasShown, 10), System.String)"
        ' Each of the 18 value/date pairs reads a different SAW_MEASURES parent through its own
        ' numbered relation (01 to 18). Each column therefore depends on its matching relation
        ' being defined.
        Me.HTR_SAW_MEASURES.ValueSAW01Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES01).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW02Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES02).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW03Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES03).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW04Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES04).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW05Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES05).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW06Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES06).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW07Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES07).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW08Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES08).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW09Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES09).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW10Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES10).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW11Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES11).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW12Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES12).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW13Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES13).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW14Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES14).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW15Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES15).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW16Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES16).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW17Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES17).ValueMeasure"
        Me.HTR_SAW_MEASURES.ValueSAW18Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES18).ValueMeasure"
        Me.HTR_SAW_MEASURES.DateSAW01Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES01).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW02Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES02).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW03Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES03).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW04Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES04).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW05Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES05).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW06Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES06).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW07Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES07).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW08Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES08).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW09Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES09).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW10Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES10).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW11Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES11).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW12Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES12).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW13Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES13).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW14Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES14).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW15Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES15).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW16Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES16).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW17Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES17).Date_Time"
        Me.HTR_SAW_MEASURES.DateSAW18Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES18).Date_Time"
        ' Nine RSSI/EPPC/Date triples, for indexes 1 to 3 crossed with LFB, MFB and HFB, each read
        ' through their own PDD_MEASURES relation.
        Me.HTR_PDD_MEASURES.RSSI1LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1LFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC1LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1LFB).EPPC"
        Me.HTR_PDD_MEASURES.Date1LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1LFB).DateArrival"
        Me.HTR_PDD_MEASURES.RSSI1MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1MFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC1MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1MFB).EPPC"
        Me.HTR_PDD_MEASURES.Date1MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1MFB).DateArrival"
        Me.HTR_PDD_MEASURES.RSSI1HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1HFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC1HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1HFB).EPPC"
        Me.HTR_PDD_MEASURES.Date1HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1HFB).DateArrival"
        Me.HTR_PDD_MEASURES.RSSI2LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2LFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC2LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2LFB).EPPC"
        Me.HTR_PDD_MEASURES.Date2LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2LFB).DateArrival"
        Me.HTR_PDD_MEASURES.RSSI2MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2MFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC2MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2MFB).EPPC"
        Me.HTR_PDD_MEASURES.Date2MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2MFB).DateArrival"
        Me.HTR_PDD_MEASURES.RSSI2HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2HFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC2HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2HFB).EPPC"
        Me.HTR_PDD_MEASURES.Date2HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2HFB).DateArrival"
        Me.HTR_PDD_MEASURES.RSSI3LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3LFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC3LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3LFB).EPPC"
        Me.HTR_PDD_MEASURES.Date3LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3LFB).DateArrival"
        Me.HTR_PDD_MEASURES.RSSI3MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3MFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC3MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3MFB).EPPC"
        Me.HTR_PDD_MEASURES.Date3MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3MFB).DateArrival"
        Me.HTR_PDD_MEASURES.RSSI3HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3HFB).RSSI"
        Me.HTR_PDD_MEASURES.EPPC3HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3HFB).EPPC"
        Me.HTR_PDD_MEASURES.Date3HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3HFB).DateArrival"
        ' Calibrated is copied from the single parent row, so PDD_INSTALL must also have exactly
        ' one parent relation.
        Me.PDD_INSTALL.CalibratedColumn.Expression = "Parent.Calibrated"
        ' A phase counts only when it is non-null and below 8; ISNULL maps null to 8 so null is
        ' treated as absent. Priority is PhaseOffset, then PhaseCommit, then PhaseOverride, then
        ' PhaseCode. For example, Offset null and Commit 3 give 3.
        Me.HTR_SAW.PhaseChosenColumn.Expression = "IIf(ISNULL(PhaseOffset, 8) >= 8, IIf(ISNULL(PhaseCommit, 8) >= 8, IIf(ISNUL"& _ 
            "L(PhaseOverride, 8) >= 8, PhaseCode, PhaseOverride), PhaseCommit), PhaseOffset)"
        ' Each phase step is 45 degrees, so a chosen phase of 3 gives 135 and 7 gives 315.
        Me.HTR_SAW.PhaseDegreeColumn.Expression = "CONVERT(PhaseChosen, System.Int16) * 45"
        ' Ignores Offset and Commit: the override wins when it is below 8, otherwise PhaseCode is
        ' used.
        Me.HTR_SAW.PhaseToSetColumn.Expression = "IIf(ISNULL(PhaseOverride, 8) >= 8, PhaseCode, PhaseOverride)"
        ' ID 0 maps to group 0 without going through the division. Other IDs drop the remainder
        ' of (ID - 1) / 3 before the Byte conversion, which rounds, so IDs 1 to 3 give group 1.
        Me.HTR_SAW.GroupIDColumn.Expression = "IIf(ID = 0, 0, CONVERT((ID - 1.0 - (ID - 1) % 3) / 3.0 + 1.0, System.Byte))"
        ' The address is 30000 plus the ID, so ID 7 gives 30007; ISNULL yields 0 when ID is null.
        Me.HTR_SAW.ModbusAddressColumn.Expression = "ISNULL(30000 + CONVERT(ID, System.Int16), 0)"
        ' The result name is looked up from the SAW_DIAG_RESULT parent through the
        ' SAW_DIAG_RESULT_SAW_DIAGNOSTIC relation.
        Me.SAW_DIAGNOSTIC.ResultNameColumn.Expression = "PARENT(SAW_DIAG_RESULT_SAW_DIAGNOSTIC).ResultName"
    End Sub

#Region "Accessors on filtered values"

    ''' <summary>CREATION DE FILTRE</summary>
    Public Shared Function FilterOnHTRSAW(Optional snHTR_ As Integer = 0, Optional idSAW_ As Integer = 0) As String
        ' Pairs each filter format with its value and joins them with _AND_, using
        ' Tools.IntIsPositive as the test passed to Tools.CreateFilter.
        Try
            Return Tools.CreateFilter(
                {FMT_HTR_FILTER, FMT_ID_FILTER},
                {snHTR_, idSAW_},
                _AND_, AddressOf Tools.IntIsPositive)

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        ' An empty string reaches callers only after an error; given to Select or Compute, an
        ' empty filter applies to every row.
        Return String.Empty
    End Function

    ''' <summary>DERNIER IDPUB POUR UNE PAIRE(SnHTR, IDSAW)</summary>
    Public Shared Function IDLastPub(dtt_ As DataTable, Optional snHTR_ As Integer = 0, Optional idSAW_ As Integer = 0) As Integer
        Try
            ' Compute yields DBNull when no row matches the filter, which is why the result is
            ' tested before conversion.
            Dim objLastIDPub As Object = dtt_.Compute(
                FML_LAST_PUB,
                FilterOnHTRSAW(snHTR_, idSAW_))
            If Not IsDBNull(objLastIDPub) Then
                Return CInt(objLastIDPub)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        ' Callers get 0 both when no row matches and after an error, so 0 cannot be told apart
        ' from a real 0 result.
        Return 0
    End Function

    ''' <summary>LE PREMIER ID COMMUTABLE DISPO POUR UN SnHTR</summary>
    Public Shared Function FirstAvailableID(dtt_ As DataTable, snHTR_ As Integer) As Byte
        Try
            ' Aggregates only the rows of this HTR whose Configured flag is False, using the
            ' FML_1ST_ID formula.
            Dim objFirstAvailableID As Object = dtt_.Compute(
                FML_1ST_ID,
                "  (Configured = False)  AND " & HTRFilter(snHTR_))
            If objFirstAvailableID IsNot Nothing AndAlso Not IsDBNull(objFirstAvailableID) Then
                ' CByte throws OverflowException for a result above 255; the Catch then reports it
                ' and the function returns 0.
                Return CByte(objFirstAvailableID)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return 0
    End Function

    ''' <summary>LE DERNIER ID COMMUTABLE ACTIF (Configured) DISPO POUR UN SnHTR</summary>
    Public Shared Function LastTakenID(dtt_ As DataTable, snHTR_ As Integer) As Byte
        Try
            ' Mirror of FirstAvailableID over rows with Configured = True, aggregated with
            ' FML_LAST_ID.
            Dim objLastTakenID As Object = dtt_.Compute(
                FML_LAST_ID,
                " (Configured = True)  AND " & HTRFilter(snHTR_))
            If objLastTakenID IsNot Nothing AndAlso Not IsDBNull(objLastTakenID) Then
                Return CByte(objLastTakenID)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return 0
    End Function

    ''' <summary>EXPORT CSV DES DIAGNOSTICS COMPLETS</summary>
    ''' <param name="dtt_">DataTable à éditer</param>
    ''' <param name="csvPath_">Chemin du fichier à créer</param>
    ''' <remarks>Titres en première ligne: noms des colonnes. Pas de formatage appliqué sur le contenu des cellules</remarks>
    Public Shared Function CsvTable(
        dtt_ As DataTable,
        csvPath_ As String,
        Optional rowFilter_ As String = "") As Boolean

        ' Headers are the column names in table order, separated by semicolons; the test stops a
        ' semicolon from being put before the first name.
        Dim sTitles As String = String.Empty

        Try
            For Each dcl As DataColumn In dtt_.Columns
                If Not String.IsNullOrEmpty(sTitles) Then sTitles &= ";"
                sTitles &= dcl.ColumnName
            Next

            Dim sContent As String = sTitles
            ' Rows are written newest PubID first. The table must have a PubID column, or Select
            ' throws and the function returns False.
            For Each drw As DataRow In dtt_.Select(rowFilter_, "PubID desc")
                ' An empty cell, such as the Measure of an invalid diagnostic, gives an empty field.
                Dim sRow As String = String.Join(";", drw.ItemArray)
                ' Lines are joined with ControlChars.NewLine and the whole text is built in memory
                ' before a single write.
                sContent = sContent & ControlChars.NewLine & sRow
            Next

            ' WriteAllText creates the file or overwrites an existing one.
            File.WriteAllText(csvPath_, sContent)

            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False

    End Function

    ''' <summary>NOM PAR DEFAUT D'UN GROUP</summary>
    Public Shared Function DefaultGroupName(idGroup_ As Byte) As String
        ' The default name is PREFIX_GROUP_NAME followed by the result of Tools.LetterForNumber
        ' for the group ID.
        Return PREFIX_GROUP_NAME & Tools.LetterForNumber(idGroup_)
    End Function

    ''' <summary>CAMERA INSTALLEE PAR DEFAUT</summary>
    Public Shared Function DefaultGroupAntPair(idGroup_ As Byte) As Byte
        ' Two groups share one antenna pair: groups 1 and 2 give 1, groups 3 and 4 give 2. It is
        ' written for group IDs starting at 1.
        Return CByte(CUShort(idGroup_ - 1) \ 2 + 1)
    End Function

    ''' <summary>CAMERA INSTALLEE PAR DEFAUT DANS GROUP</summary>
    Public Shared Function DefaultSAWAntPair(idSAW_ As Byte) As Byte
        ' Six SAWs share one antenna pair: SAWs 1 to 6 give 1 and 7 to 12 give 2. This matches two
        ' groups of three SAWs per pair.
        Return CByte(CUShort(idSAW_ - 1) \ 6 + 1)
    End Function

    ''' <summary>NUMERO DE CAMERA DANS GROUPE</summary>
    Public Shared Function SAWNumberInGroup(idSAW_ As Byte) As Byte
        ' Position 1 to 3 within the group of three: SAW 4 gives 1 and SAW 6 gives 3, the same
        ' grouping as the GroupID column expression.
        Return CByte(CUShort(idSAW_ - 1) Mod 3 + 1)
    End Function

    ''' <summary>IDENTIFICATEUR POUR FILTRER SUR AVEC PARENTE HTR.SnHTR(dataRow)</summary>
    ''' <param name="snHTR_">Numéro de série du boîtier HTR</param>
    ''' <returns>Identificateur pour HTR.SnHTR donné</returns>
    ''' <remarks>Aucune validité n'est testée. Aucune exception n'est gérée</remarks>
    Public Shared Function HTRFilter(snHTR_ As Integer) As String
        ' Has no Try, so a formatting error reaches the caller; FirstAvailableID, LastTakenID and
        ' IDLastMeasure use it as their HTR filter.
        Return String.Format(FMT_HTR_FILTER, snHTR_)
    End Function

    ''' <summary>DERNIER ID DE MESURE pour SnHTR donné</summary>
    ''' <param name="dtt_">Table dans laquelle on s'intéresse aux mesures d'un HTR donné</param>
    ''' <param name="snHTR_">Numéro de série du boitier d'intérêt</param>
    ''' <returns>Le MeaID calculé pour SnHTR_, ou nul si pas de mesure trouvée ou en cas de problème</returns>
    Public Shared Function IDLastMeasure(dtt_ As DataTable, snHTR_ As Integer) As Integer
        Try
            If dtt_ IsNot Nothing Then

                'Filtre de sélection sur numéro de série de boitier
                Dim boxFilter_ As String = HTRFilter(snHTR_)
                ' The aggregate comes from FML_LAST_IDMEAS over the rows of this HTR only.
                Dim objLastMeaID As Object = dtt_.Compute(FML_LAST_IDMEAS, boxFilter_)

                'Problèmes ou table vide => nul
                'Test d'erreur explicite (contient DbNull car Compute() sur table vide)
                If objLastMeaID IsNot Nothing AndAlso Not IsDBNull(objLastMeaID) Then
                    Return CInt(objLastMeaID)
                End If

            End If 'dttmea

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        ' A null table, no match or an error all end here with 0.
        Return 0

    End Function

    ''' <summary>Supprime un bloc de mesures invalides si la table dépasse un certain nombre de mesures, pour ne pas trop pénaliser le trafic</summary>
    ''' <param name="dtt_">La DataTable dans laquelle résident les mesures à tester, qui doit contenir la colonne MeaID</param>
    ''' <remarks>Les mesures invalides ont un MeaID négatif. Si la table contient au moins NB_MAX_MEASURES_STORED lignes et au moins autant de mesures invalides, un bloc de 51 mesures invalides est retiré. Le traitement est appliqué sur la table seule, sans persistance</remarks>
    Public Shared Sub CheckMeasureTableSize(dtt_ As DataTable)
        ' Both thresholds use NB_MAX_MEASURES_STORED, so the purge runs only when the table and
        ' its set of invalid rows both reach that size.
        Try
            'Si table de taille acceptable, rien à faire
            If dtt_.Rows.Count < NB_MAX_MEASURES_STORED Then Return

            'Sélection des mesures invalides
            Dim dra As DataRow() = dtt_.Select("MeaID < 0", "MeaID desc")
            ' Sorting MeaID descending puts the negative IDs nearest zero first, for example -1,
            ' -2, -3 and so on.
            If dra Is Nothing OrElse dra.Length < NB_MAX_MEASURES_STORED Then Return

            'Tableau taillé pour le nombre de mesures qui seront purgées
            ReDim Preserve dra(50)

            'On les efface ces vieilleries qui en veulent à notre bande passante
            For Each drw As DataRow In dra
                ' The loop walks the separate array returned by Select, not Rows itself, so
                ' removing rows does not disturb the enumeration. Rows.Remove drops them without
                ' leaving deleted rows pending.
                dtt_.Rows.Remove(drw)
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>VRAI SI UNE TABLE AU MOINS CONTIENT DES CHANGEMENTS NON VALIDES</summary>
    Public Shared Function TablesModified(ParamArray dttTab_() As DataTable) As Boolean
        ' Stops at the first table whose GetChanges returns rows. GetChanges gives Nothing when a
        ' table has no pending change.
        Try
            For Each dttTabToTest As DataTable In dttTab_
                Dim dttChanges As DataTable = dttTabToTest.GetChanges()
                If dttChanges IsNot Nothing AndAlso dttChanges.Rows.Count > 0 Then Return True
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        ' False also covers errors, such as a Nothing entry in the array.
        Return False
    End Function


    ''' <summary>VALIDE TOUS LES CHANGEMENTS</summary>
    Public Shared Sub CommitTables(ParamArray dttTab_() As DataTable)
        Try
            For Each dttTabToCommit As DataTable In dttTab_
                ' AcceptChanges makes current values the originals and drops deleted rows. If one
                ' table throws, the tables before it stay committed and the ones after it are
                ' skipped.
                dttTabToCommit.AcceptChanges()
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>ANNULE TOUS LES CHANGEMENTS</summary>
    Public Shared Sub RestoreTables(ParamArray dttTab_() As DataTable)
        Try
            For Each dttTabToRestore As DataTable In dttTab_
                ' RejectChanges restores original values and drops added rows. A failing table
                ' stops the loop the same way as in CommitTables.
                dttTabToRestore.RejectChanges()
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>Vide arbitrairement toutes les tables passées en argument</summary>
    Public Shared Sub ClearTables(ParamArray dttTab_() As DataTable)
        Try
            For Each dttTabToClear As DataTable In dttTab_
                dttTabToClear.Clear()
                ' AcceptChanges after Clear leaves the emptied table with nothing for
                ' TablesModified to report.
                dttTabToClear.AcceptChanges()
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region 'autres lectures

    ''' <summary>Export CSV des diagnostics SAW, filtrés sur un boîtier HTR et/ou un SAW</summary>
    ''' <param name="csvPath_">Chemin complet du fichier CSV à créer</param>
    ''' <param name="snHTR_">Numéro de série du Boitier HTR considéré. 0 pour tous les boitiers</param>
    ''' <param name="idSAW_">ID du SAW considéré: 0 pour tous les SAW</param>
    ''' <returns>Vrai si l'export a pu être fait</returns>
    Public Function EditSAWDiags(csvPath_ As String, Optional snHTR_ As Integer = 0, Optional idSAW_ As Integer = 0) As Boolean
        ' Exports this dataset's SAW_DIAGNOSTIC rows newest PubID first, using the same HTR/SAW
        ' filter as the shared helpers.
        Return CsvTable(SAW_DIAGNOSTIC, csvPath_, FilterOnHTRSAW(snHTR_, idSAW_))
    End Function

    ''' <summary>REMPLISSAGE AUTOMATIQUE DES TABLES DE REFERENCE</summary>
    Public Sub AutoFill()
        Try
            ' The reference tables are filled one after another. An exception in one skips all the
            ' tables after it.
            GROUP_PARAM_TYPE.AutoFill()
            HTR_TYPE.AutoFill()
            ANTENNAPAIR.AutoFill()
            SAW_DIAG_RESULT.AutoFill()
            PHASES.AutoFill()
            PDD_CHANNEL.AutoFill()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>PURGE DE TOUTES LES DONNEES DES BOITIERS HTR</summary>
    Public Sub PurgeAllHTRData()
        ' The SAW and PDD install and configuration data are purged before HTR is cleared last.
        ' These four calls sit outside the Try.
        PurgeInstallSAW()
        PurgeConfigSAW()
        PurgeInstallPDD()
        PurgeConfigPDD()
        Try
            HTR.Clear()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>REINITIALISATION PAR DEFAUT DES SAW ET GROUPES D'UN BOITIER HTR</summary>
    Public Sub ReInitHTR(snHTR_ As Integer)
        Try
            ' The SAWs are reset before the groups. If HTR_SAW.DefaultInit throws, GROUP is not
            ' reinitialised.
            HTR_SAW.DefaultInit(snHTR_)
            GROUP.DefaultInit(snHTR_)

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>PURGE DES DIAGNOSTICS ET MESURES SAW D'UN BOITIER HTR, PUIS REINITIALISATION</summary>
    Public Sub PurgeHTR(snHTR_ As Integer)
        ' Passes -1 for the SAW, the same as PurgeHTRDiags' default, then purges the SAW measures
        ' and rebuilds the defaults.
        PurgeHTRDiags(snHTR_, -1)
        PurgeMeasureSAW(snHTR_)
        ReInitHTR(snHTR_)
    End Sub

    ''' <summary>PURGE DES DIAGNOSTICS SAW D'UN BOITIER HTR</summary>
    ''' <param name="snHTR_">Numéro de série du Boitier HTR considéré</param>
    ''' <param name="idSAW_">ID du SAW considéré</param>
    Public Sub PurgeHTRDiags(snHTR_ As Integer, Optional idSAW_ As Integer = -1)
        Try
            ' One filter is reused for three tables, so each of them needs the columns the filter
            ' refers to.
            Dim sFilter As String = FilterOnHTRSAW(snHTR_, idSAW_)

            ' Removes matching rows from the array that Select returns, so the loop never
            ' enumerates the table it changes.
            For Each drwDiag As SAW_DIAGNOSTICRow In SAW_DIAGNOSTIC.Select(sFilter)
                SAW_DIAGNOSTIC.RemoveSAW_DIAGNOSTICRow(drwDiag)
            Next
            ' Each table's remaining changes are accepted right after its purge, so the removals
            ' leave no pending change behind.
            SAW_DIAGNOSTIC.AcceptChanges()

            For Each drwPhase As SAW_PHASESRow In SAW_PHASES.Select(sFilter)
                SAW_PHASES.RemoveSAW_PHASESRow(drwPhase)
            Next
            SAW_PHASES.AcceptChanges()

            For Each drwPhaseDiag As SAW_PHASES_DIAGSRow In SAW_PHASES_DIAGS.Select(sFilter)
                SAW_PHASES_DIAGS.RemoveSAW_PHASES_DIAGSRow(drwPhaseDiag)
            Next
            SAW_PHASES_DIAGS.AcceptChanges()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>PURGE DE LA CONFIGURATION SAW</summary>
    Public Sub PurgeConfigSAW()
        Try
            ' HTR_SAW is emptied before GROUP; no AcceptChanges follows here.
            HTR_SAW.Clear()
            GROUP.Clear()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

End Class

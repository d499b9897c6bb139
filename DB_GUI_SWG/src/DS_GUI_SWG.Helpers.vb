Option Strict Off
Option Explicit On

Imports Core

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet

#Region "Table building"

    ''' <summary>Creates a column and adds it to a table, as the generated InitClass code does.</summary>
    Friend Shared Function NewColumn(ByVal table_ As DataTable, ByVal name_ As String, ByVal type_ As Type) As DataColumn
        Dim column As New DataColumn(name_, type_, Nothing, MappingType.Element)
        table_.Columns.Add(column)
        Return column
    End Function

    ''' <summary>Takes from a table read with a schema the settings that differ from its DataSet.</summary>
    Friend Shared Sub CopyTableSettings(ByVal target_ As DataTable, ByVal table_ As DataTable)
        target_.TableName = table_.TableName
        If table_.CaseSensitive <> table_.DataSet.CaseSensitive Then target_.CaseSensitive = table_.CaseSensitive
        If table_.Locale.ToString <> table_.DataSet.Locale.ToString Then target_.Locale = table_.Locale
        If table_.Namespace <> table_.DataSet.Namespace Then target_.Namespace = table_.Namespace
        target_.Prefix = table_.Prefix
        target_.MinimumCapacity = table_.MinimumCapacity
    End Sub

    ''' <summary>
    ''' Loads reference rows into a table and accepts them: a row whose key is already there is
    ''' updated, any other is added. Filling twice therefore gives the same rows.
    ''' </summary>
    Friend Shared Sub LoadRows(ByVal table_ As DataTable, ParamArray rows_ As Object()())
        For Each values As Object() In rows_
            table_.LoadDataRow(values, True)
        Next
    End Sub

#End Region

#Region "Configuration and installation"

    ''' <summary>VALIDE LA CONFIGURATION SAW (places SAW, groupes et leurs alarmes)</summary>
    Public Sub CommitConfigSAW()
        CommitTables(HTR_SAW, GROUP, GROUP_PARAM)
    End Sub

    ''' <summary>ANNULE LES CHANGEMENTS DE LA CONFIGURATION SAW</summary>
    Public Sub RestoreConfigSAW()
        RestoreTables(HTR_SAW, GROUP, GROUP_PARAM)
    End Sub

    ''' <summary>VRAI SI LA CONFIGURATION SAW A DES CHANGEMENTS NON VALIDES</summary>
    Public ReadOnly Property ConfigSAWModified() As Boolean
        Get
            Return TablesModified(HTR_SAW, GROUP, GROUP_PARAM)
        End Get
    End Property

    ''' <summary>VALIDE LA CONFIGURATION PDD (sondes et leurs alarmes)</summary>
    Public Sub CommitConfigPDD()
        CommitTables(PDD_PROBE, GROUP_PARAM)
    End Sub

    ''' <summary>ANNULE LES CHANGEMENTS DE LA CONFIGURATION PDD</summary>
    Public Sub RestoreConfigPDD()
        RestoreTables(PDD_PROBE, GROUP_PARAM)
    End Sub

    ''' <summary>VRAI SI LA CONFIGURATION PDD A DES CHANGEMENTS NON VALIDES</summary>
    Public Function ConfigPDDModified() As Boolean
        Return TablesModified(PDD_PROBE, GROUP_PARAM)
    End Function

    ''' <summary>PURGE DE LA CONFIGURATION PDD: les sondes et leurs alarmes</summary>
    Public Sub PurgeConfigPDD()
        Try
            ' The alarm rows of the probes go with them. Those of the SAW groups stay.
            For Each rowProbe As PDD_PROBERow In PDD_PROBE
                For Each rowParam As DataRow In GROUP_PARAM.Select(rowProbe.AlarmFilter)
                    GROUP_PARAM.Rows.Remove(rowParam)
                Next
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        ClearTables(PDD_PROBE)
    End Sub

    ''' <summary>VALIDE L'INSTALLATION SAW (places SAW et diagnostics)</summary>
    Public Sub CommitInstallSAW()
        CommitTables(HTR_SAW, SAW_DIAGNOSTIC, SAW_PHASES, SAW_PHASES_DIAGS)
    End Sub

    ''' <summary>PURGE DES DIAGNOSTICS SAW DE TOUS LES BOITIERS</summary>
    Public Sub PurgeInstallSAW()
        ClearTables(SAW_DIAGNOSTIC, SAW_PHASES, SAW_PHASES_DIAGS)
    End Sub

    ''' <summary>VALIDE L'INSTALLATION PDD (mise en service et étalonnage des sondes)</summary>
    Public Sub CommitInstallPDD()
        CommitTables(PDD_COMMIT, PDD_INSTALL)
    End Sub

    ''' <summary>PURGE DE L'INSTALLATION PDD DE TOUS LES BOITIERS</summary>
    Public Sub PurgeInstallPDD()
        ClearTables(PDD_COMMIT, PDD_INSTALL)
    End Sub

    ''' <summary>PURGE DES MESURES SAW D'UN BOITIER HTR</summary>
    Public Sub PurgeMeasureSAW(snHTR_ As Integer)
        HTR_SAW_MEASURES.PurgeMeasures(snHTR_)
        Try
            For Each rowMeasure As DataRow In SAW_MEASURES.Select(HTRFilter(snHTR_))
                SAW_MEASURES.Rows.Remove(rowMeasure)
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

End Class

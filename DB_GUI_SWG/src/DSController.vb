Option Strict Off
Option Explicit On

Imports System.IO
Imports Core

''' <summary>
''' Holds the DataSet of the program. It is built with the class, before any page binds to it,
''' with its reference rows: those the AutoFill methods give, and those of the reference file
''' DS_GUI_SWG.RefData.xml (group types and SAW types), shipped inside this assembly.
''' </summary>
Public NotInheritable Class DSController

    ''' <summary>Name of the reference file among the resources of this assembly.</summary>
    Public Const REFERENCE_DATA As String = "DS_GUI_SWG.RefData.xml"

    ''' <summary>Gets the DataSet of the program.</summary>
    Public Shared ReadOnly Property DtsGUI As DS_GUI_SWG = CreateDataSet()

    Private Shared Function CreateDataSet() As DS_GUI_SWG
        Dim dts As New DS_GUI_SWG
        dts.AutoFill()
        Try
            Using stream As Stream = GetType(DSController).Assembly.GetManifestResourceStream(REFERENCE_DATA)
                dts.ReadXml(stream, XmlReadMode.IgnoreSchema)
            End Using
            dts.AcceptChanges()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return dts
    End Function

End Class

Namespace DB

    ''' <summary>Enumerations of values stored in the DataSet.</summary>
    Public NotInheritable Class Enumerations

        ''' <summary>
        ''' Working points of a SAW sensor (HTR_SAW phase columns): 0 to 7 are phases A to H.
        ''' </summary>
        Public Enum CalcPhaseID As Byte
            ''' <summary>No working point: any value of 8 or more counts as none.</summary>
            UNKNOWN = 8
        End Enum

    End Class

End Namespace

Namespace DS_GUI_SWGTableAdapters

    ''' <summary>
    ''' Adapter of the HTR_TYPE table placed on the discovery page. The program keeps no
    ''' database: HTR_TYPE is filled by HTR_TYPEDataTable.AutoFill.
    ''' </summary>
    Public Class HTR_TYPETableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>Gets or sets whether a fill empties the table first.</summary>
        Public Property ClearBeforeFill As Boolean

    End Class

End Namespace

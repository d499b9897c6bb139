Option Strict Off
Option Explicit On

Imports Core

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    
    Partial Public Class GROUPRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _BindObject As Object
        
        ''' <summary>
        ''' Sets antenna pair for active SAWs.
        ''' </summary>
        ''' <param name="intAntPair_">Antenna pair to be set.</param>
        Public Sub ReportAntPairOnSAWs(ByVal intAntPair_ As Byte)
            Try
                For Each oSAW_ As HTR_SAWRow In Me.SAWRows
                    oSAW_.AntPair = intAntPair_
                Next
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub
        
        ''' <summary>
        ''' Disables SAWs of the group.
        ''' </summary>
        Public Sub Disable()
            Dim oSAW_ As HTR_SAWRow = Nothing
            Try
                For Each oSAW_ In Me.SAWRows
                    oSAW_.Configured = False
                Next
                Me.Name = ""
                Me.AntPair = 0
                Me.GroupType = SENSOR_GROUP_TYPE.NONE
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub
        
        <Global.System.ComponentModel.Description("Get or set the object binded to this row.")>  _
        Public Property BindObject() As Object
            Get
                Return Me._BindObject
            End Get
            Set
                Me._BindObject = value
            End Set
        End Property
        
        <Global.System.ComponentModel.Description("Get the typed DataTable to which this row belongs.")>  _
        Public ReadOnly Property Groups() As GROUPDataTable
            Get
                Try
                    Return CType(Me.Table,GROUPDataTable)
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return Nothing
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Get a filter to get this data row in its table.")>  _
        Public ReadOnly Property MyFilter() As String
            Get
                Return String.Format(FMT_HTR_FILTER, Me.SN_HTR) + _AND_ + String.Format(FMT_ID_FILTER, Me.ID)
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Gets a filter that retrieves all active SAW sensors in the group.")>  _
        Public ReadOnly Property ActiveSAWFilter() As String
            Get
                Return Me.AllSAWFilter + " AND  (Configured = True) "
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Get the number of active SAWs in the group.")>  _
        Public ReadOnly Property NbActiveSAWs() As Byte
            Get
                Try
                    Return CByte(DSController.DtsGUI.HTR_SAW.Compute(FML_NB_IDS, Me.ActiveSAWFilter))
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return 0
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Gets a filter that retrieves all active SAW sensors in the group.")>  _
        Public ReadOnly Property AllSAWFilter() As String
            Get
                Return String.Format(FMT_SAW_GROUP_FILTER, Me.ID, Me.SN_HTR)
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Get the SAW of the group, in data rows.")>  _
        Public ReadOnly Property SAWRows() As HTR_SAWRow()
            Get
                Try
                    Return CType(DSController.DtsGUI.HTR_SAW.Select(Me.ActiveSAWFilter),HTR_SAWRow())
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return New HTR_SAWRow(-1) {}
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Get a filter to get available antenna pairs for the group.")>  _
        Public ReadOnly Property AntFilter() As String
            Get
                Dim arAvailableAntennaPairs_ As New List(Of Object)
                Dim oAvButAnt_ As DataRow
                Dim strAntPairFilter_ As String
                
                arAvailableAntennaPairs_.Add(-1)
                
                Try
                    ' Gets available antenna pairs for this group
                    strAntPairFilter_ = "NbGroups < " + CStr(SENSOR_GROUP_TYPE.HGH_2) + _OR_ + String.Format(FMT_ANT_FILTER, Me.AntPair)
                    For Each oAvButAnt_ In Me.Groups.GroupsPerAnt.Select(strAntPairFilter_)
                        arAvailableAntennaPairs_.Add(oAvButAnt_.Item("AntPair"))
                    Next
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                
                ' Group antenna pairs in a filter
                Return String.Format(FMT_ANT_FILTER_IN, Join(arAvailableAntennaPairs_.ToArray(), ", "))
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Get a filter for alarm settings of this group.")>  _
        Public ReadOnly Property GpaFilter() As String
            Get
                Try
                    Return String.Format(" ID in({0}, {1}) ", Me.Dev, Me.Over)
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return String.Empty
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Get the first free SAW place for this group.")>  _
        Public ReadOnly Property FirstFreeSAW() As HTR_SAWRow
            Get
                Try
                    Dim strSAWFilter_ As String = Me.AllSAWFilter + " AND  (Configured = False) "
                    Dim arFreeSAWRows_ As HTR_SAWRow() = CType(DSController.DtsGUI.HTR_SAW.Select(strSAWFilter_, SRT_ID), HTR_SAWRow())
                    If (Not arFreeSAWRows_ Is Nothing) AndAlso (arFreeSAWRows_.Length > 0) Then
                        Return arFreeSAWRows_(0)
                    End If
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return Nothing
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Get the average measured temperature of active SAWs of the group.")>  _
        Public ReadOnly Property ComputeAvgMeasTemp() As Single
            Get
                Try
                    Dim oAvgTemp_ As Object = DSController.DtsGUI.HTR_SAW.Compute(FML_AVG_MEASTEMP, Me.ActiveSAWFilter + " AND  ISNULL(MeasTemp, -666) > -666 ")
                    If Not (IsNothing(oAvgTemp_) OrElse IsDBNull(oAvgTemp_)) Then
                        Return CType(oAvgTemp_, Single)
                    End If
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return 0.0!
            End Get
        End Property
        
        <Global.System.ComponentModel.Description("Get the average diagnostic temperature of active SAWs of the group.")>  _
        Public ReadOnly Property ComputeAvgDiagTemp() As Single
            Get
                Try
                    Dim oAvgTemp_ As Object = DSController.DtsGUI.HTR_SAW.Compute(FML_AVG_DIAGTEMP, Me.ActiveSAWFilter + " AND  ISNULL(DiagTemp, -666) > -666 ")
                    If Not (IsNothing(oAvgTemp_) OrElse IsDBNull(oAvgTemp_)) Then
                        Return CType(oAvgTemp_, Single)
                    End If
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return 0.0!
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class HTR_SAWRow
        Inherits Global.System.Data.DataRow
        
        Private tableHTR_SAW As HTR_SAWDataTable
        
        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _BindObject As Object
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.BindObject = Nothing
            Me.tableHTR_SAW = CType(Me.Table,HTR_SAWDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SN_HTR() As Integer
            Get
                Return CType(Me(Me.tableHTR_SAW.SN_HTRColumn),Integer)
            End Get
            Set
                Me(Me.tableHTR_SAW.SN_HTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ID() As Byte
            Get
                Return CType(Me(Me.tableHTR_SAW.IDColumn),Byte)
            End Get
            Set
                Me(Me.tableHTR_SAW.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SN_SAW() As String
            Get
                If Me.IsSN_SAWNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableHTR_SAW.SN_SAWColumn),String)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.SN_SAWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AntPair() As Byte
            Get
                If Me.IsAntPairNull Then
                    Return CType(0,Byte)
                Else
                    Return CType(Me(Me.tableHTR_SAW.AntPairColumn),Byte)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.AntPairColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Configured() As Boolean
            Get
                If Me.IsConfiguredNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableHTR_SAW.ConfiguredColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.ConfiguredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SAWName() As String
            Get
                If Me.IsSAWNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableHTR_SAW.SAWNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.SAWNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ProductID() As Short
            Get
                If Me.IsProductIDNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tableHTR_SAW.ProductIDColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.ProductIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PhaseCode() As Byte
            Get
                If Me.IsPhaseCodeNull Then
                    Return CType(8,Byte)
                Else
                    Return CType(Me(Me.tableHTR_SAW.PhaseCodeColumn),Byte)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.PhaseCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PhaseOverride() As Byte
            Get
                If Me.IsPhaseOverrideNull Then
                    Return CType(8,Byte)
                Else
                    Return CType(Me(Me.tableHTR_SAW.PhaseOverrideColumn),Byte)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.PhaseOverrideColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PhaseCommit() As Byte
            Get
                If Me.IsPhaseCommitNull Then
                    Return CType(8,Byte)
                Else
                    Return CType(Me(Me.tableHTR_SAW.PhaseCommitColumn),Byte)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.PhaseCommitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PhaseOffset() As Byte
            Get
                If Me.IsPhaseOffsetNull Then
                    Return CType(8,Byte)
                Else
                    Return CType(Me(Me.tableHTR_SAW.PhaseOffsetColumn),Byte)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.PhaseOffsetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Commissioned() As Boolean
            Get
                If Me.IsCommissionedNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableHTR_SAW.CommissionedColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.CommissionedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ForcedPhase() As Boolean
            Get
                If Me.IsForcedPhaseNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableHTR_SAW.ForcedPhaseColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.ForcedPhaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Rsn0f0() As Double
            Get
                If Me.IsRsn0f0Null Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableHTR_SAW.Rsn0f0Column),Double)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.Rsn0f0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Rsn0CTF1() As Double
            Get
                If Me.IsRsn0CTF1Null Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableHTR_SAW.Rsn0CTF1Column),Double)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.Rsn0CTF1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Rsn0CTF2() As Double
            Get
                If Me.IsRsn0CTF2Null Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableHTR_SAW.Rsn0CTF2Column),Double)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.Rsn0CTF2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Rsn1f0() As Double
            Get
                If Me.IsRsn1f0Null Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableHTR_SAW.Rsn1f0Column),Double)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.Rsn1f0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Rsn1CTF1() As Double
            Get
                If Me.IsRsn1CTF1Null Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableHTR_SAW.Rsn1CTF1Column),Double)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.Rsn1CTF1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Rsn1CTF2() As Double
            Get
                If Me.IsRsn1CTF2Null Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableHTR_SAW.Rsn1CTF2Column),Double)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.Rsn1CTF2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OffsetTemp() As Single
            Get
                If Me.IsOffsetTempNull Then
                    Return CType(Single.NaN,Single)
                Else
                    Return CType(Me(Me.tableHTR_SAW.OffsetTempColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.OffsetTempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeasTemp() As Single
            Get
                If Me.IsMeasTempNull Then
                    Return CType(Single.NaN,Single)
                Else
                    Return CType(Me(Me.tableHTR_SAW.MeasTempColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.MeasTempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DiagTemp() As Single
            Get
                If Me.IsDiagTempNull Then
                    Return CType(Single.NaN,Single)
                Else
                    Return CType(Me(Me.tableHTR_SAW.DiagTempColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.DiagTempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DiagResult() As Byte
            Get
                If Me.IsDiagResultNull Then
                    Return CType(7,Byte)
                Else
                    Return CType(Me(Me.tableHTR_SAW.DiagResultColumn),Byte)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.DiagResultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FastAlgo() As Boolean
            Get
                If Me.IsFastAlgoNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableHTR_SAW.FastAlgoColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.FastAlgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DateLastPub() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW.DateLastPubColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DateLastPub' dans la table 'HTR_SAW' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW.DateLastPubColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DiagImage() As Object
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW.DiagImageColumn),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DiagImage' dans la table 'HTR_SAW' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW.DiagImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DiagRefreshImage() As Object
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW.DiagRefreshImageColumn),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DiagRefreshImage' dans la table 'HTR_SAW' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW.DiagRefreshImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PhaseChosen() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW.PhaseChosenColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'PhaseChosen' dans la table 'HTR_SAW' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW.PhaseChosenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PhaseDegree() As Short
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW.PhaseDegreeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'PhaseDegree' dans la table 'HTR_SAW' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW.PhaseDegreeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PhaseToSet() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW.PhaseToSetColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'PhaseToSet' dans la table 'HTR_SAW' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW.PhaseToSetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property GroupID() As Byte
            Get
                If Me.IsGroupIDNull Then
                    Return CType(0,Byte)
                Else
                    Return CType(Me(Me.tableHTR_SAW.GroupIDColumn),Byte)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.GroupIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ModbusAddress() As Short
            Get
                If Me.IsModbusAddressNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tableHTR_SAW.ModbusAddressColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableHTR_SAW.ModbusAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CommitStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW.CommitStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'CommitStatus' dans la table 'HTR_SAW' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW.CommitStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SAW_TYPERow() As SAW_TYPERow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("SAW_TYPE_HTR_SAW")),SAW_TYPERow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("SAW_TYPE_HTR_SAW"))
            End Set
        End Property
        
    End Class
    
End Class

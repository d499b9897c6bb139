Option Strict Off
Option Explicit On

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SAW_PHASESDataTable
        Inherits Global.System.Data.TypedTableBase(Of SAW_PHASESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPubID = New Global.System.Data.DataColumn("PubID", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPubID)
            Me.columnValueIndex = New Global.System.Data.DataColumn("ValueIndex", GetType(System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueIndex)
            Me.columnSN_HTR = New Global.System.Data.DataColumn("SN_HTR", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN_HTR)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnRsn0FreqPhase0 = New Global.System.Data.DataColumn("Rsn0FreqPhase0", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FreqPhase0)
            Me.columnRsn0OrdoPhase0 = New Global.System.Data.DataColumn("Rsn0OrdoPhase0", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0OrdoPhase0)
            Me.columnRsn0FreqPhase1 = New Global.System.Data.DataColumn("Rsn0FreqPhase1", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FreqPhase1)
            Me.columnRsn0OrdoPhase1 = New Global.System.Data.DataColumn("Rsn0OrdoPhase1", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0OrdoPhase1)
            Me.columnRsn0FreqPhase2 = New Global.System.Data.DataColumn("Rsn0FreqPhase2", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FreqPhase2)
            Me.columnRsn0OrdoPhase2 = New Global.System.Data.DataColumn("Rsn0OrdoPhase2", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0OrdoPhase2)
            Me.columnRsn0FreqPhase3 = New Global.System.Data.DataColumn("Rsn0FreqPhase3", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FreqPhase3)
            Me.columnRsn0OrdoPhase3 = New Global.System.Data.DataColumn("Rsn0OrdoPhase3", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0OrdoPhase3)
            Me.columnRsn0FreqPhase4 = New Global.System.Data.DataColumn("Rsn0FreqPhase4", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FreqPhase4)
            Me.columnRsn0OrdoPhase4 = New Global.System.Data.DataColumn("Rsn0OrdoPhase4", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0OrdoPhase4)
            Me.columnRsn0FreqPhase5 = New Global.System.Data.DataColumn("Rsn0FreqPhase5", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FreqPhase5)
            Me.columnRsn0OrdoPhase5 = New Global.System.Data.DataColumn("Rsn0OrdoPhase5", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0OrdoPhase5)
            Me.columnRsn0FreqPhase6 = New Global.System.Data.DataColumn("Rsn0FreqPhase6", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FreqPhase6)
            Me.columnRsn0OrdoPhase6 = New Global.System.Data.DataColumn("Rsn0OrdoPhase6", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0OrdoPhase6)
            Me.columnRsn0FreqPhase7 = New Global.System.Data.DataColumn("Rsn0FreqPhase7", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FreqPhase7)
            Me.columnRsn0OrdoPhase7 = New Global.System.Data.DataColumn("Rsn0OrdoPhase7", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0OrdoPhase7)
            Me.columnRsn1FreqPhase0 = New Global.System.Data.DataColumn("Rsn1FreqPhase0", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FreqPhase0)
            Me.columnRsn1OrdoPhase0 = New Global.System.Data.DataColumn("Rsn1OrdoPhase0", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1OrdoPhase0)
            Me.columnRsn1FreqPhase1 = New Global.System.Data.DataColumn("Rsn1FreqPhase1", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FreqPhase1)
            Me.columnRsn1OrdoPhase1 = New Global.System.Data.DataColumn("Rsn1OrdoPhase1", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1OrdoPhase1)
            Me.columnRsn1FreqPhase2 = New Global.System.Data.DataColumn("Rsn1FreqPhase2", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FreqPhase2)
            Me.columnRsn1OrdoPhase2 = New Global.System.Data.DataColumn("Rsn1OrdoPhase2", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1OrdoPhase2)
            Me.columnRsn1FreqPhase3 = New Global.System.Data.DataColumn("Rsn1FreqPhase3", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FreqPhase3)
            Me.columnRsn1OrdoPhase3 = New Global.System.Data.DataColumn("Rsn1OrdoPhase3", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1OrdoPhase3)
            Me.columnRsn1FreqPhase4 = New Global.System.Data.DataColumn("Rsn1FreqPhase4", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FreqPhase4)
            Me.columnRsn1OrdoPhase4 = New Global.System.Data.DataColumn("Rsn1OrdoPhase4", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1OrdoPhase4)
            Me.columnRsn1FreqPhase5 = New Global.System.Data.DataColumn("Rsn1FreqPhase5", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FreqPhase5)
            Me.columnRsn1OrdoPhase5 = New Global.System.Data.DataColumn("Rsn1OrdoPhase5", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1OrdoPhase5)
            Me.columnRsn1FreqPhase6 = New Global.System.Data.DataColumn("Rsn1FreqPhase6", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FreqPhase6)
            Me.columnRsn1OrdoPhase6 = New Global.System.Data.DataColumn("Rsn1OrdoPhase6", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1OrdoPhase6)
            Me.columnRsn1FreqPhase7 = New Global.System.Data.DataColumn("Rsn1FreqPhase7", GetType(System.Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FreqPhase7)
            Me.columnRsn1OrdoPhase7 = New Global.System.Data.DataColumn("Rsn1OrdoPhase7", GetType(System.UInt16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1OrdoPhase7)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPubID, Me.columnValueIndex}, true))
            Me.columnPubID.AllowDBNull = false
            Me.columnPubID.DefaultValue = CType(0,Integer)
            Me.columnValueIndex.AllowDBNull = false
            Me.columnValueIndex.DefaultValue = CType(0,Byte)
            Me.columnSN_HTR.DefaultValue = CType(0,Integer)
            Me.columnID.DefaultValue = CType(0,Byte)
            Me.columnRsn0FreqPhase0.DefaultValue = CType(0,Single)
            Me.columnRsn0OrdoPhase0.DefaultValue = CType(0,Short)
            Me.columnRsn0FreqPhase1.DefaultValue = CType(0,Single)
            Me.columnRsn0OrdoPhase1.DefaultValue = CType(0,Short)
            Me.columnRsn0FreqPhase2.DefaultValue = CType(0,Single)
            Me.columnRsn0OrdoPhase2.DefaultValue = CType(0,Short)
            Me.columnRsn0FreqPhase3.DefaultValue = CType(0,Single)
            Me.columnRsn0OrdoPhase3.DefaultValue = CType(0,Short)
            Me.columnRsn0FreqPhase4.DefaultValue = CType(0,Single)
            Me.columnRsn0OrdoPhase4.DefaultValue = CType(0,Short)
            Me.columnRsn0FreqPhase5.DefaultValue = CType(0,Single)
            Me.columnRsn0OrdoPhase5.DefaultValue = CType(0,Short)
            Me.columnRsn0FreqPhase6.DefaultValue = CType(0,Single)
            Me.columnRsn0OrdoPhase6.DefaultValue = CType(0,Short)
            Me.columnRsn0FreqPhase7.DefaultValue = CType(0,Single)
            Me.columnRsn0OrdoPhase7.DefaultValue = CType(0,Short)
            Me.columnRsn1FreqPhase0.DefaultValue = CType(0,Single)
            Me.columnRsn1OrdoPhase0.DefaultValue = CType(0,Short)
            Me.columnRsn1FreqPhase1.DefaultValue = CType(0,Single)
            Me.columnRsn1OrdoPhase1.DefaultValue = CType(0,Short)
            Me.columnRsn1FreqPhase2.DefaultValue = CType(0,Single)
            Me.columnRsn1OrdoPhase2.DefaultValue = CType(0,Short)
            Me.columnRsn1FreqPhase3.DefaultValue = CType(0,Single)
            Me.columnRsn1OrdoPhase3.DefaultValue = CType(0,Short)
            Me.columnRsn1FreqPhase4.DefaultValue = CType(0,Single)
            Me.columnRsn1OrdoPhase4.DefaultValue = CType(0,Short)
            Me.columnRsn1FreqPhase5.DefaultValue = CType(0,Single)
            Me.columnRsn1OrdoPhase5.DefaultValue = CType(0,Short)
            Me.columnRsn1FreqPhase6.DefaultValue = CType(0,Single)
            Me.columnRsn1OrdoPhase6.DefaultValue = CType(0,Short)
            Me.columnRsn1FreqPhase7.DefaultValue = CType(0,Single)
            Me.columnRsn1OrdoPhase7.DefaultValue = CType(0,Short)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewSAW_PHASESRow() As SAW_PHASESRow
            Return CType(Me.NewRow,SAW_PHASESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SAW_PHASESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SAW_PHASESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SAW_PHASESRowChangedEvent) Is Nothing) Then
                RaiseEvent SAW_PHASESRowChanged(Me, New SAW_PHASESRowChangeEvent(CType(e.Row,SAW_PHASESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SAW_PHASESRowChangingEvent) Is Nothing) Then
                RaiseEvent SAW_PHASESRowChanging(Me, New SAW_PHASESRowChangeEvent(CType(e.Row,SAW_PHASESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SAW_PHASESRowDeletedEvent) Is Nothing) Then
                RaiseEvent SAW_PHASESRowDeleted(Me, New SAW_PHASESRowChangeEvent(CType(e.Row,SAW_PHASESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SAW_PHASESRowDeletingEvent) Is Nothing) Then
                RaiseEvent SAW_PHASESRowDeleting(Me, New SAW_PHASESRowChangeEvent(CType(e.Row,SAW_PHASESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveSAW_PHASESRow(ByVal row As SAW_PHASESRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DS_GUI_SWG = New DS_GUI_SWG()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SAW_PHASESDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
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
            xs.Add(dsSchema)
            Return type
        End Function
        
        Public ReadOnly Property IDLastPub(Optional ByVal snHTR_ As Integer = 0, Optional ByVal idSAW_ As Integer = 0) As Integer
            Get
                Return DS_GUI_SWG.IDLastPub(Me, snHTR_, idSAW_)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class SESSIONRow
        Inherits Global.System.Data.DataRow
        
        Private tableSESSION As SESSIONDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSESSION = CType(Me.Table,SESSIONDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ID_SESSION() As Integer
            Get
                Return CType(Me(Me.tableSESSION.ID_SESSIONColumn),Integer)
            End Get
            Set
                Me(Me.tableSESSION.ID_SESSIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ID_USER() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSESSION.ID_USERColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ID_USER' dans la table 'SESSION' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSESSION.ID_USERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ID_SITE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSESSION.ID_SITEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ID_SITE' dans la table 'SESSION' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSESSION.ID_SITEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DATE_OPEN() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSESSION.DATE_OPENColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DATE_OPEN' dans la table 'SESSION' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSESSION.DATE_OPENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DATE_CLOSE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSESSION.DATE_CLOSEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DATE_CLOSE' dans la table 'SESSION' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSESSION.DATE_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsID_USERNull() As Boolean
            Return Me.IsNull(Me.tableSESSION.ID_USERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetID_USERNull()
            Me(Me.tableSESSION.ID_USERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsID_SITENull() As Boolean
            Return Me.IsNull(Me.tableSESSION.ID_SITEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetID_SITENull()
            Me(Me.tableSESSION.ID_SITEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsDATE_OPENNull() As Boolean
            Return Me.IsNull(Me.tableSESSION.DATE_OPENColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetDATE_OPENNull()
            Me(Me.tableSESSION.DATE_OPENColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsDATE_CLOSENull() As Boolean
            Return Me.IsNull(Me.tableSESSION.DATE_CLOSEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetDATE_CLOSENull()
            Me(Me.tableSESSION.DATE_CLOSEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SITESRow
        Inherits Global.System.Data.DataRow
        
        Private tableSITES As SITESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSITES = CType(Me.Table,SITESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ID_SITE() As Integer
            Get
                Return CType(Me(Me.tableSITES.ID_SITEColumn),Integer)
            End Get
            Set
                Me(Me.tableSITES.ID_SITEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SITE_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableSITES.SITE_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'SITE_NAME' dans la table 'SITES' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSITES.SITE_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ADDRESS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSITES.ADDRESSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ADDRESS' dans la table 'SITES' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSITES.ADDRESSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableSITES.CITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'CITY' dans la table 'SITES' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSITES.CITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PROVINCE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSITES.PROVINCEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'PROVINCE' dans la table 'SITES' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSITES.PROVINCEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property COUNTRY() As String
            Get
                Try 
                    Return CType(Me(Me.tableSITES.COUNTRYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'COUNTRY' dans la table 'SITES' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSITES.COUNTRYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsSITE_NAMENull() As Boolean
            Return Me.IsNull(Me.tableSITES.SITE_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetSITE_NAMENull()
            Me(Me.tableSITES.SITE_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HTR_SAW_MEASURESRow
        Inherits Global.System.Data.DataRow
        
        Private tableHTR_SAW_MEASURES As HTR_SAW_MEASURESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SN_HTR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.SN_HTRColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'SN_HTR' dans la table 'HTR_SAW_MEASURES' est DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.SN_HTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW01() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW01Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW01' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW02() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW02Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW02' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW03() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW03Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW03' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW04() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW04Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW04' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW05() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW05Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW05' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW06() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW06Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW06' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW07() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW07Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW07' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW08() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW08Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW08' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW09() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW09Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW09' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW10() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW10Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW10' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW11() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW11Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW11' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW12() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW12Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW12' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW13() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW13Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW13' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW14() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW14Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW14' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW15() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW15Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW15' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW16() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW16Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW16' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW17() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW17Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW17' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeaSAW18() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.MeaSAW18Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'MeaSAW18' dans la table 'HTR_SAW_MEASURES' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.MeaSAW18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW01() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW01Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW01' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW02() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW02Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW02' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW03() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW03Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW03' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW04() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW04Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW04' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW05() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW05Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW05' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW06() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW06Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW06' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW07() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW07Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW07' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW08() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW08Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW08' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW09() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW09Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW09' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW10() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW10Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW10' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW11() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW11Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW11' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW12() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW12Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW12' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW13() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW13Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW13' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW14() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW14Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW14' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW15() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW15Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW15' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ValueSAW16() As Single
            Get
                Try 
                    Return CType(Me(Me.tableHTR_SAW_MEASURES.ValueSAW16Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ValueSAW16' dans la table 'HTR_SAW_MEASURES' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTR_SAW_MEASURES.ValueSAW16Column) = value
            End Set
        End Property
        
    End Class
    
End Class

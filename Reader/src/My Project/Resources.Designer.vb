Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Reader.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Ethernet32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ethernet32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Modbus32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modbus32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OK16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OK16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Warning32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Warning32"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace

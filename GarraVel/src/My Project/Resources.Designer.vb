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
                    resourceMan = New Global.System.Resources.ResourceManager("GarraVel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property HTR02_6AWS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HTR02_6AWS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Info16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Info16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo_SELRENO() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo_SELRENO"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PDD32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PDD32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rule32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rule32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stop32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Stop32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Temperature32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Temperature32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Transceiver16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Transceiver16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Transceiver32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Transceiver32"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace

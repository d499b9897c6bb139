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
                    resourceMan = New Global.System.Resources.ResourceManager("SAWSensor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Alarm32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Alarm32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Temperature32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Temperature32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TSAEV01XX_sta() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TSAEV01XX_sta"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace

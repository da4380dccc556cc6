Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication89.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property warehouse() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warehouse"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warehouseH() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warehouseH"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warehouseV() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warehouseV"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warehouseVH() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warehouseVH"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private ReadOnly resourceMan As New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property n_bahn() As Global.System.Drawing.Bitmap
            Get
                Return CType(resourceMan.GetObject("n_bahn"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

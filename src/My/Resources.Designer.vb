Namespace My.Resources

    ''' <summary>The project's images (blank 16x16 pictures) that the form designers name.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("CYTELIO.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ArrangeSideBySideHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ArrangeSideBySideHS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gear() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Gear"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenSelectedItemHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenSelectedItemHS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZoomHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZoomHS"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

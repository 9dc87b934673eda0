Namespace My.Resources
    ''' <summary>
    ''' The toolbar and button art. The PNG files under Resources are blank placeholders.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("wsFixtureEditor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property NewDocumentHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewDocumentHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property openHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("openHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SwitchOffLarge() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SwitchOffLarge"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TopBar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TopBar"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

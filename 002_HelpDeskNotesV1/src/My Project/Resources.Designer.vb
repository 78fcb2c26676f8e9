Namespace My.Resources
    ''' <summary>The project's resources, read from Resources.resx.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Friend ReadOnly Property ResourceManager As New Global.System.Resources.ResourceManager("HelpDesk_Notes_V1.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property NewMenuBG() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewMenuBG"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

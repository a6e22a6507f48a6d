Namespace My.Resources

    ''' <summary>
    ''' The images of My/Resources.resx, read by name through one ResourceManager.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        Private ResourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If ResourceMan Is Nothing Then
                    ResourceMan = New Global.System.Resources.ResourceManager("ToDo_List.Resources", GetType(Resources).Assembly)
                End If
                Return ResourceMan
            End Get
        End Property

        Friend ReadOnly Property Help() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HelpHighlighted() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HelpHighlighted"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources
    ''' <summary>
    ''' The pictures of My Project/Resources.resx: ser (main window), yes and no (ResultForm).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Vspomnit_vse.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ser() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ser"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yes() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yes"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property no() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("no"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource module for looking up the sounds and pictures in Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Fighter.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Explode() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Explode")
            End Get
        End Property

        Friend ReadOnly Property Rocket() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Rocket")
            End Get
        End Property

        Friend ReadOnly Property sai11() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sai11"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

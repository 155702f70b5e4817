Option Strict On
Option Explicit On

Namespace My.Resources

    '//The project's own resources, from My/Resources.resx
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("JobFinder.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Forward() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Forward"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

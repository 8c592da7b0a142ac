Option Strict On
Option Explicit On


Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to the images in My\Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("JalneVan.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' The BOSToN logo shown while BOSToN runs: a blank placeholder image.
        ''' </summary>
        Friend ReadOnly Property BOSToN_Logo2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BOSToN_Logo2"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Option Strict On
Option Explicit On


Namespace My.Resources

    ''' <summary>
    ''' The program's images (blank placeholders: the original art is missing).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("AccessTableViewer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property access2003() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("access2003"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reload"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

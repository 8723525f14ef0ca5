Option Strict On
Option Explicit On

Namespace My.Resources

    'The images of "My Project\Resources.resx".
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ExploRadio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetImage(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property bg1() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("bg1")
            End Get
        End Property

        Friend ReadOnly Property bgdark() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("bgdark")
            End Get
        End Property

        Friend ReadOnly Property M() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("M")
            End Get
        End Property

        Friend ReadOnly Property _next() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("next")
            End Get
        End Property

        Friend ReadOnly Property volbar() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("volbar")
            End Get
        End Property
    End Module
End Namespace

Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' 厳密に型指定されたリソース クラス（My Project\Resources.resx）
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DynamicHP.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property GoDwrHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GoDwrHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GoLtrHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GoLtrHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace

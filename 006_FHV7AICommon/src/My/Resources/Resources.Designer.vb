Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The part's images (Resources/FHV7AI_Common.Resources.resx).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("FHV7AI_Common.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Arrow_Down1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Arrow_Down1"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

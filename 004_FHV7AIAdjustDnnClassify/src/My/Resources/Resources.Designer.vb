Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The part's images (Resources/FHV7AI_Adjust_DnnClassify.Resources.resx).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("FHV7AI_Adjust_DnnClassify.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property LightsOn_large() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LightsOn_large"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LightsOff_large() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LightsOff_large"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LightsOn_large_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LightsOn_large_2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LightsOff_large_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LightsOff_large_2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property undo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("undo"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

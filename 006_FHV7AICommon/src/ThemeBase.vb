''' <summary>
''' Abstract set of colors and fonts that a theme must supply; StorageCapacity, for example, reads
''' PanelColor, LabelTextColor and BodyFont from it through ThemeComponent.
''' </summary>
Public MustInherit Class ThemeBase
    Public MustOverride ReadOnly Property BackColor As Color
    Public MustOverride ReadOnly Property PanelColor As Color
    Public MustOverride ReadOnly Property LabelTextColor As Color
    Public MustOverride ReadOnly Property ButtonColor As Color
    Public MustOverride ReadOnly Property SelectedColor As Color
    Public MustOverride ReadOnly Property ButtonTextColor As Color
    Public MustOverride ReadOnly Property TitleFont As Font
    Public MustOverride ReadOnly Property HeadingFont As Font
    Public MustOverride ReadOnly Property BodyFont As Font
End Class

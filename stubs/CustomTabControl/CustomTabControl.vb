' Stand-in for the third-party JacksonSoft CustomTabControl: a plain TabControl that takes the
' style settings src/Menu.Designer.vb gives it, with only the members the designer uses.
Namespace Global.System.Windows.Forms

    Public Enum TabStyle
        [Default]
        Angled
    End Enum

    Public Class CustomTabControl
        Inherits TabControl

        Public Property DisplayStyle As TabStyle
        Public ReadOnly Property DisplayStyleProvider As New TabStyleProvider()
    End Class

    Public Class TabStyleProvider
        Public Property BorderColor As Color
        Public Property BorderColorHot As Color
        Public Property BorderColorSelected As Color
        Public Property CloserColor As Color
        Public Property FocusTrack As Boolean
        Public Property HotTrack As Boolean
        Public Property ImageAlign As ContentAlignment
        Public Property Opacity As Single
        Public Property Overlap As Integer
        Public Property Padding As Point
        Public Property Radius As Integer
        Public Property ShowTabCloser As Boolean
        Public Property TextColor As Color
        Public Property TextColorDisabled As Color
        Public Property TextColorSelected As Color
    End Class

End Namespace

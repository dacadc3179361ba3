' Stand-in for the KRBTabControl tab control (KRBTabControl and TabPageEx), which no package
' registry serves. It is a plain TabControl that accepts the styling members frmMain's designer
' sets; the styling is kept but not drawn.

Namespace KRBTabControl

    Public Class KRBTabControl
        Inherits TabControl

        Public Enum TabStyle
            VisualStudio
            OfficeXP
            IE
        End Enum

        Public Enum UpDown32Style
            [Default]
            Arrow
        End Enum

        Public Class Hatcher
            Public Property HatchType As Drawing2D.HatchStyle
        End Class

        Public Class GradientTab
            Public Property ColorStart As Color
            Public Property ColorEnd As Color
            Public Property GradientStyle As Drawing2D.LinearGradientMode
            Public Property TabPageSelectedTextColor As Color
        End Class

        Public Property BackgroundColor As Color
        Public ReadOnly Property BackgroundHatcher As New Hatcher
        Public Property BorderColor As Color
        Public Property IsCaptionVisible As Boolean
        Public Property IsDrawEdgeBorder As Boolean
        Public ReadOnly Property TabGradient As New GradientTab
        Public Property TabPageCloseIconColor As Color
        Public Property TabStyles As TabStyle
        Public Property UpDownStyle As UpDown32Style
    End Class

    Public Class TabPageEx
        Inherits TabPage

        Public Property IsClosable As Boolean = True
    End Class

End Namespace

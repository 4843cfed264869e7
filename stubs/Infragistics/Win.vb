' Stand-in for the Infragistics.Win namespace (Infragistics Windows Forms controls): the appearance
' objects and shared enums that the designers set. They only keep their values.
Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum GradientStyle
        [Default]
        None
        Vertical
        Horizontal
        BackwardDiagonal
        ForwardDiagonal
    End Enum

    Public Enum GradientAlignment
        [Default]
        Element
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        None
        Solid
        Dotted
    End Enum

    Public Enum HAlign
        [Default]
        Left
        Center
        Right
    End Enum

    Public Enum TextTrimming
        [Default]
        Word
        EllipsisCharacter
    End Enum

    Public Enum HeaderStyle
        [Default]
        WindowsXPCommand
        XPThemed
    End Enum

    Public Enum Alpha
        [Default]
        Opaque
    End Enum

    Public Class FontData
        Public Property Name As String
        Public Property SizeInPoints As Single
    End Class

    ''' <summary>Look of an element. Its values are kept and not drawn.</summary>
    Public Class AppearanceBase
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderColor As Color
        Public Property ForeColor As Color
        Public Property Image As Object
        Public Property TextHAlign As HAlign
        Public Property TextTrimming As TextTrimming
        Public Property ThemedElementAlpha As Alpha
        Public ReadOnly Property FontData As New FontData
    End Class

    Public Class Appearance
        Inherits AppearanceBase
    End Class

End Namespace

' Stand-in for Infragistics.Win.Misc (Infragistics Windows Forms controls): UltraLabel, UltraButton
' and UltraGroupBox, built on the Windows Forms Label, Button and GroupBox.
Namespace Infragistics.Win.Misc

    Public Class UltraLabel
        Inherits Label
        Public Property Appearance As AppearanceBase
        Public Property BorderStyleInner As UIElementBorderStyle
    End Class

    ''' <summary>A Button, so a form's AcceptButton works with it.</summary>
    Public Class UltraButton
        Inherits Button
        Private m_Appearance As AppearanceBase
        Public Property HotTracking As Boolean

        ''' <summary>Kept; its image, if any, is shown on the button.</summary>
        Public Property Appearance As AppearanceBase
            Get
                Return m_Appearance
            End Get
            Set(value As AppearanceBase)
                m_Appearance = value
                If value IsNot Nothing AndAlso TypeOf value.Image Is Image Then Image = DirectCast(value.Image, Image)
            End Set
        End Property
    End Class

    ''' <summary>A GroupBox whose Text is its caption.</summary>
    Public Class UltraGroupBox
        Inherits GroupBox
        Implements ComponentModel.ISupportInitialize
        Public Property SupportThemes As Boolean = True
        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

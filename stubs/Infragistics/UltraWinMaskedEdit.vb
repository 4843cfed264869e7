' Stand-in for Infragistics.Win.UltraWinMaskedEdit (Infragistics Windows Forms controls): the masked
' editor, built on the Windows Forms MaskedTextBox. Edited as a time it takes "hh:mm".
Namespace Infragistics.Win.UltraWinMaskedEdit

    Public Enum EditAsType
        Time = 8
    End Enum

    Public Class UltraMaskedEdit
        Inherits MaskedTextBox

        Private m_EditAs As EditAsType

        Public Sub New()
            TextMaskFormat = MaskFormat.IncludeLiterals
        End Sub

        Public Property EditAs As EditAsType
            Get
                Return m_EditAs
            End Get
            Set(value As EditAsType)
                m_EditAs = value
                Mask = If(value = EditAsType.Time, "00:00", "")
            End Set
        End Property

        ''' <summary>The typed text, or DBNull when nothing is typed.</summary>
        Public ReadOnly Property Value As Object
            Get
                If Text.Replace(":", "").Trim() = "" Then Return DBNull.Value
                Return Text
            End Get
        End Property
    End Class

End Namespace

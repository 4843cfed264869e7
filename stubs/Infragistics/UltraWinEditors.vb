' Stand-in for Infragistics.Win.UltraWinEditors (Infragistics Windows Forms controls): the text,
' date/time, picture and check editors, built on TextBox, DateTimePicker, PictureBox and CheckBox.
Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>A TextBox whose Value is its text; ValueChanged follows every change of the text.</summary>
    Public Class UltraTextEditor
        Inherits TextBox
        Implements ComponentModel.ISupportInitialize

        Public Event ValueChanged As EventHandler
        Public Property Appearance As AppearanceBase

        ''' <summary>The text. A value set shows as its text; Nothing and DBNull show as empty.</summary>
        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A DateTimePicker that may also be empty: Value is a Date or Nothing. The shown format is the
    ''' culture's short date, followed by its short time when MaskInput holds "{time}".
    ''' </summary>
    Public Class UltraDateTimeEditor
        Inherits DateTimePicker
        Implements ComponentModel.ISupportInitialize

        Private m_Empty As Boolean
        Private m_Setting As Boolean
        Private m_MaskInput As String = ""
        Public Shadows Event ValueChanged As EventHandler

        Public Sub New()
            Format = DateTimePickerFormat.Custom
            ApplyFormat()
        End Sub

        Public Property MaskInput As String
            Get
                Return m_MaskInput
            End Get
            Set(value As String)
                m_MaskInput = If(value, "")
                ApplyFormat()
            End Set
        End Property

        Private ReadOnly Property Pattern As String
            Get
                Dim f = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
                If If(m_MaskInput, "").Contains("{time}") Then Return f.ShortDatePattern & " " & f.ShortTimePattern
                Return f.ShortDatePattern
            End Get
        End Property

        Private Sub ApplyFormat()
            CustomFormat = If(m_Empty, " ", Pattern)
        End Sub

        ''' <summary>A Date, or Nothing when empty. A string set is parsed; one that is no date empties it.</summary>
        Public Shadows Property Value As Object
            Get
                If m_Empty Then Return Nothing
                Return MyBase.Value
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) OrElse Not IsDate(value) Then
                    SetValue(Nothing)
                Else
                    SetValue(CDate(value))
                End If
            End Set
        End Property

        Public Property DateTime As Date
            Get
                Return MyBase.Value
            End Get
            Set(value As Date)
                SetValue(value)
            End Set
        End Property

        ''' <summary>The shown text ("" when empty); a text set is parsed like Value.</summary>
        Public Overrides Property Text As String
            Get
                If m_Empty Then Return ""
                Return MyBase.Value.ToString(Pattern)
            End Get
            Set(value As String)
                Me.Value = value
            End Set
        End Property

        Private Sub SetValue(d As Date?)
            Dim old As Object = Value
            m_Setting = True
            m_Empty = Not d.HasValue
            If d.HasValue Then MyBase.Value = d.Value
            m_Setting = False
            ApplyFormat()
            If Not Object.Equals(old, Value) Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>A change made in the picker itself.</summary>
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            If m_Setting Then Return
            m_Empty = False
            ApplyFormat()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A PictureBox whose Image is an Object (the designers load it from resources).</summary>
    Public Class UltraPictureBox
        Inherits PictureBox

        Public Property BorderShadowColor As Color

        Public Sub New()
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub

        Public Shadows Property Image As Object
            Get
                Return MyBase.Image
            End Get
            Set(value As Object)
                MyBase.Image = TryCast(value, Drawing.Image)
            End Set
        End Property
    End Class

    Public Class UltraCheckEditor
        Inherits CheckBox
    End Class

    ''' <summary>Passed with UltraCombo.ItemNotInList.</summary>
    Public Class ValidationErrorEventArgs
        Inherits EventArgs
    End Class

End Namespace

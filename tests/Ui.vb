Imports System.Reflection

''' <summary>
''' Answers what the forms put up while a test drives them: each message box gets the next answer
''' given (its button's text; OK or Yes when none is left) and its text is kept; any other modal
''' window that opens is handed to the test's dialog handler.
''' </summary>
Friend Module Ui

    Private ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private Dialog As Action(Of Form)
    Private WithEvents Clock As New Timer With {.Interval = 40}

    ''' <summary>Runs action and gives the texts of the message boxes it showed, in order.</summary>
    Friend Function Run(ByVal action As Action, ParamArray ByVal answerTexts() As String) As List(Of String)
        Return Run(action, Nothing, answerTexts)
    End Function

    Friend Function Run(ByVal action As Action, ByVal onDialog As Action(Of Form), ParamArray ByVal answerTexts() As String) As List(Of String)
        Messages.Clear()
        Answers.Clear()
        For Each answer As String In answerTexts
            Answers.Enqueue(answer)
        Next
        Dialog = onDialog
        Clock.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            Clock.Stop()
            Dialog = Nothing
        End Try
        Return New List(Of String)(Messages)
    End Function

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If open.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open)))
                Dim wanted As String = If(Answers.Count > 0, Answers.Dequeue(), "")
                Dim buttons As List(Of Button) = open.Controls.OfType(Of Button)().ToList()
                Dim button As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = wanted)
                If button Is Nothing Then button = buttons.First()
                button.PerformClick()
                Exit For
            ElseIf open.Modal AndAlso Dialog IsNot Nothing Then
                Dim handler As Action(Of Form) = Dialog
                Dialog = Nothing
                handler(open)
                Exit For
            End If
        Next
    End Sub
End Module

Imports System.Reflection

''' <summary>
''' Answers what the forms put up while a test drives them: each message box gets the next answer
''' given (its button's text; OK or Yes when none is left) and its text is kept; each other modal
''' window that opens is handed once to the test's dialog handler.
''' </summary>
Friend Module Ui

    Private ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private Dialog As Action(Of Form)
    Private ReadOnly Handed As New List(Of Form)
    Private Failure As Exception
    Private Deadline As Date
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
        Handed.Clear()
        Failure = Nothing
        Deadline = Now.AddSeconds(20)
        Clock.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            Clock.Stop()
            Dialog = Nothing
        End Try
        If Failure IsNot Nothing Then Throw New Exception("In a dialog: " & Failure.Message, Failure)
        Return New List(Of String)(Messages)
    End Function

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        If Now > Deadline Then
            Failure = New TimeoutException("a window was left open: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).Select(Function(f) f.Text)))
            For Each open As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                open.Dispose()
            Next
            Return
        End If
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If open.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open)))
                Dim wanted As String = If(Answers.Count > 0, Answers.Dequeue(), "")
                Dim buttons As List(Of Button) = open.Controls.OfType(Of Button)().ToList()
                Dim button As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = wanted)
                If button Is Nothing Then button = buttons.First()
                button.PerformClick()
                Exit For
            ElseIf open.Modal AndAlso Dialog IsNot Nothing AndAlso Not Handed.Contains(open) Then
                Handed.Add(open)
                ' Mono fires no tick while one runs, so the handler runs after this one, from the loop.
                Dim handler As Action(Of Form) = Dialog
                open.BeginInvoke(New MethodInvoker(Sub() Hand(handler, open)))
                Exit For
            End If
        Next
    End Sub

    Private Sub Hand(ByVal handler As Action(Of Form), ByVal open As Form)
        Try
            handler(open)
        Catch ex As Exception
            Failure = ex
            open.Dispose()
        End Try
    End Sub
End Module

''' <summary>What a user does to a grid with the mouse.</summary>
Friend Module GridMouse

    Friend Function View(ByVal grid As Control) As DataGridView
        Return grid.Controls.OfType(Of DataGridView)().Single()
    End Function

    ''' <summary>Makes row the current one and double-clicks it.</summary>
    Friend Sub DoubleClickRow(ByVal grid As Control, ByVal row As Integer)
        Dim v As DataGridView = View(grid)
        v.CurrentCell = v.Rows(row).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        v.GetType().GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, {New DataGridViewCellEventArgs(v.CurrentCell.ColumnIndex, row)})
    End Sub

    ''' <summary>Selects row alone.</summary>
    Friend Sub SelectRow(ByVal grid As Control, ByVal row As Integer)
        Dim v As DataGridView = View(grid)
        v.ClearSelection()
        v.Rows(row).Selected = True
    End Sub
End Module

Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WorkLog.frmLogin
        End Sub
    End Class
End Namespace

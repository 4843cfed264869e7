''' <summary>
''' Signs a user in against an employees table in an Access database whose file path comes from
''' application settings. On load, the path must name an existing file, or a path-selection dialog
''' is shown; Proceed records whether a usable path was obtained, and the form closes if not. On
''' login, Proceed is reused for the credential check. A match opens the work log entry form with
''' the path and a reference to this form, then hides this one.
''' </summary>
Public Class frmLogin
    Public WorkLogDB As OleDb.OleDbConnection
    Public WorkLogDataPath As String
    Public Proceed As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub cmdLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Dim dsLoginData As DataSet
        Dim daLoginData As OleDb.OleDbDataAdapter
        Dim strSQL As String

        ' Both fields must be non-empty before any database work, otherwise a message is shown and
        ' the handler returns.
        If txtLogin.Value = "" Or IsDBNull(txtLogin) Then
            MsgBox("Please enter user name", MsgBoxStyle.Information)
            Exit Sub
        End If

        If txtPassword.Value = "" Or IsDBNull(txtPassword.Value) Then
            MsgBox("Please enter a password", MsgBoxStyle.Information)
            Exit Sub
        End If

        dsLoginData = New DataSet
        'Get the connect string

        WorkLogDataPath = My.Settings.ConnectionPath

        'Open the DB
        WorkLogDB = New OleDb.OleDbConnection
        ' Tries the ACE provider first and, if opening fails, retries with Jet 4.0 on the same
        ' path; a second failure propagates out.
        Try
            WorkLogDB.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & WorkLogDataPath
            WorkLogDB.Open()
        Catch ex As Exception
            WorkLogDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & WorkLogDataPath
            WorkLogDB.Open()
        End Try

        'Retrieve the data
        strSQL = "SELECT EmployeeNo FROM employees WHERE UserId = ? AND Password = ?"
        daLoginData = New OleDb.OleDbDataAdapter(strSQL, WorkLogDB)
        ' OleDb binds ? placeholders by position, so parameters must be added in query order.
        daLoginData.SelectCommand.Parameters.AddWithValue("UserId", CStr(txtLogin.Value))
        daLoginData.SelectCommand.Parameters.AddWithValue("Password", CStr(txtPassword.Value))
        Try
            daLoginData.Fill(dsLoginData)
        Finally
            WorkLogDB.Close()
        End Try

        ' Any returned row counts as a match, so two rows still set Proceed True.
        If dsLoginData.Tables(0).Rows.Count > 0 Then
            Proceed = True
        Else
            MsgBox("Invalid Login and password entered", MsgBoxStyle.Information)
            Proceed = False
        End If

        dsLoginData.Dispose()
        daLoginData.Dispose()

        If Proceed Then
            Dim frmLoad As New frmWorkLogEntry
            frmLoad.WorkLogDataPath = WorkLogDataPath
            frmLoad.myLoginForm = Me
            frmLoad.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        End

    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Check the connection string
        WorkLogDataPath = My.Settings.ConnectionPath
        ' An empty setting or a missing file opens the dialog; Proceed becomes True only if the
        ' dialog reports an update.
        If WorkLogDataPath = "" Or Not (FExists(WorkLogDataPath)) Then
            MsgBox("JalmeVik is unable to find a valid database path.Please select a valid jalmevik database", MsgBoxStyle.Information, "JalmeVik Work Log")
            Dim frmDB As New frmAddDBPath
            frmDB.ShowDialog(Me)
            If frmDB.IsDatabaseUpdated Then
                WorkLogDataPath = frmDB.WorkLogDataPath
                Proceed = True
            End If
        Else
            Proceed = True
        End If

        If Not (Proceed) Then
            MsgBox("Database Path Not Valid. System will now Shutdown.", MsgBoxStyle.Critical)
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' The late-bound Scripting.FileSystemObject call returns its Boolean through an Object result.
    ''' </summary>
    Public Function FExists(ByVal OrigFile As String)
        Dim fs As Object

        fs = CreateObject("Scripting.FileSystemObject")

        FExists = fs.fileexists(OrigFile)
        fs = Nothing
    End Function

    Private Sub cmdChangeConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeConnection.Click
        Dim frmDB As New frmAddDBPath
        frmDB.ShowDialog(Me)
        If frmDB.IsDatabaseUpdated Then
            ' The login handler rereads My.Settings.ConnectionPath before connecting, so this
            ' field alone does not choose the login database.
            WorkLogDataPath = frmDB.WorkLogDataPath
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class

''' <summary>
''' Lets the user pick an Access database file, checks that it holds a "workorders" table, and
''' stores its path in both the registry and My.Settings. On load, the form shows the path saved in
''' My.Settings. Browse updates WorkLogDataPath and the label. Save runs the checks, saves the path,
''' closes this form and the parent work log form, and asks the user to log in again. CheckValidDb
''' and CheckShiftTable each put a new connection in the shared WorkLogDb field, trying the ACE
''' provider first and Jet second, and close it afterwards.
''' </summary>
Public Class frmAddDBPath
    Public WorkLogDataPath As String
    Public IsDatabaseUpdated As Boolean = False
    Public prtWorkLogForm As frmWorkLogEntry
    Public WorkLogDb As OleDb.OleDbConnection

    Private Sub btnPassDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPassDir.Click
        Dim dlgWorkLog As New OpenFileDialog

        If WorkLogDataPath <> "" Then
            ' Mid keeps everything up to and including the last backslash, so "D:\data\log.mdb"
            ' becomes "D:\data\". With no backslash, InStrRev gives 0 and the result is empty.
            dlgWorkLog.InitialDirectory = Mid(WorkLogDataPath, 1, InStrRev(WorkLogDataPath, "\"))
        Else
            dlgWorkLog.InitialDirectory = "C:\"
        End If

        dlgWorkLog.Filter = "mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"
        ' FilterIndex counts from 1, so the "mdb files" entry is selected first.
        dlgWorkLog.FilterIndex = 1
        dlgWorkLog.RestoreDirectory = True

        If dlgWorkLog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            WorkLogDataPath = dlgWorkLog.FileName
            lblUserPassPath.Text = WorkLogDataPath
            ' The flag becomes True only when the dialog returns OK. Cancel resets it.
            IsDatabaseUpdated = True
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        IsDatabaseUpdated = False
        Me.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The checks run in order: empty path, then file existence, then the "workorders" table,
        ' then the ShiftLog confirmation. Any failure exits before SaveDBPath runs.
        If lblUserPassPath.Text = "" Then
            MsgBox("Please select a database file first before clicking on save", MsgBoxStyle.Information)
            Exit Sub
        End If

        If System.IO.File.Exists(lblUserPassPath.Text) = False Then
            MsgBox("Invalid File selected.Please try again", MsgBoxStyle.Information)
            Exit Sub
        End If

        If CheckValidDb() = False Then
            MsgBox("Invalid cworks database selected.Please select a valid database", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If CheckShiftTable() = False Then
            ' A missing ShiftLog table only triggers this prompt. Nothing in this form creates the
            ' tables.
            If MsgBox("The system will create additional tables for the work log application to this db. Do you wish to proceed?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        SaveDBPath()

        Me.Close()

        ' The parent form is closed so the new path takes effect only after a fresh login.
        If Not prtWorkLogForm Is Nothing Then
            prtWorkLogForm.Close()
        End If

        MsgBox("Please re-login again to access the system", MsgBoxStyle.Information)

    End Sub

    Private Sub SaveDBPath()
        ' The path goes to the VB registry settings under "WorkLog\Database" and to My.Settings.
        ' Save persists My.Settings.
        SaveSetting("WorkLog", "Database", "WorkLogPath", WorkLogDataPath)
        My.Settings.ConnectionPath = WorkLogDataPath
        My.Settings.Save()
    End Sub

    Private Sub frmAddDBPath_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WorkLogDataPath = My.Settings.ConnectionPath
        lblUserPassPath.Text = WorkLogDataPath
    End Sub

    Private Function CheckValidDb() As Boolean
        WorkLogDb = New OleDb.OleDbConnection
        Try
            'Access 2007 DB Checking
            WorkLogDb.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & WorkLogDataPath
            ' If opening with ACE throws for any reason, the Jet provider is tried. The Jet Open
            ' sits outside the Try.
            WorkLogDb.Open()

        Catch ex As Exception
            'Access 2003-97 DB Checking
            WorkLogDb.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & WorkLogDataPath
            WorkLogDb.Open()

        End Try

        Dim tbMainDataSource As DataTable
        ' The restrictions follow catalog, schema, table name, table type. Filtering on the name
        ' alone returns one row per matching table.
        tbMainDataSource = WorkLogDb.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, "workorders", Nothing})

        If tbMainDataSource.Rows.Count = 0 Then
            ' A result is assigned to the function name. Zero rows means the file has no
            ' "workorders" table.
            CheckValidDb = False

        Else
            CheckValidDb = True

        End If

        tbMainDataSource.Clear()
        WorkLogDb.Close()

    End Function

    Private Function CheckShiftTable() As Boolean
        WorkLogDb = New OleDb.OleDbConnection
        Try
            'Access 2007 DB Checking
            WorkLogDb.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & WorkLogDataPath
            WorkLogDb.Open()

        Catch ex As Exception
            'Access 2003-97 DB Checking
            WorkLogDb.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & WorkLogDataPath
            WorkLogDb.Open()

        End Try

        Dim tbMainDataSource As DataTable
        ' Same approach as CheckValidDb, but it looks for the "ShiftLog" table instead.
        tbMainDataSource = WorkLogDb.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, "ShiftLog", Nothing})

        If tbMainDataSource.Rows.Count = 0 Then
            CheckShiftTable = False

        Else
            CheckShiftTable = True

        End If

        tbMainDataSource.Clear()
        ' The connection is closed once the check is done. WorkLogDb keeps the closed connection
        ' object.
        WorkLogDb.Close()

    End Function

End Class

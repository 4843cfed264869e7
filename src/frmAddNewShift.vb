' Lets the user edit the shift types stored in the ShiftType table and writes the edits back on
' save. On load, PopulateDatasetBySqlCommand fills dtShiftList and the list control is bound to
' it. Save walks the changed rows and runs one parameterised INSERT, UPDATE or DELETE per row. The
' caller must set WorkLogDB before the form loads, because both reading and writing use it.
Partial Public Class frmAddNewShift

    ''' <summary>
    ''' Holds the rows bound to lstShiftListing; its change tracking decides what Save writes.
    ''' </summary>
    Dim dtShiftList As New DataSet

    Public WorkLogDB As OleDb.OleDbConnection

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmAddNewShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlstring As String = "SELECT ShiftTypes From ShiftType"
        Call PopulateDatasetBySqlCommand(dtShiftList, sqlstring)
        lstShiftListing.DataSource = dtShiftList
    End Sub
    Private Sub PopulateDatasetBySqlCommand(ByRef dtTargetDataset As DataSet, ByVal sqlCmdString As String)
        ' Clearing first stops repeated fills from appending duplicate rows.
        dtTargetDataset.Clear()
        Dim oleAdapter As New OleDb.OleDbDataAdapter(sqlCmdString, WorkLogDB)
        oleAdapter.Fill(dtTargetDataset)
        oleAdapter.Dispose()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim iLoopCounter As Integer
        Dim dtShiftChanges As New DataSet("ShiftChanges")
        Dim sqlChangesString, shiftName As String
        sqlChangesString = String.Empty
        If dtShiftList.HasChanges = True Then
            ' The command starts with empty text and gets each row's SQL just before it runs.
            Dim oleWriteCommand As New OleDb.OleDbCommand(sqlChangesString, WorkLogDB)
            ' GetChanges returns only added, modified and deleted rows, so unchanged shifts are
            ' never written.
            dtShiftChanges = dtShiftList.GetChanges()
            For iLoopCounter = 0 To dtShiftChanges.Tables(0).Rows.Count - 1
                oleWriteCommand.Parameters.Clear()
                If dtShiftChanges.Tables(0).Rows(iLoopCounter).RowState = DataRowState.Added Then
                    sqlChangesString = "INSERT INTO ShiftType(ShiftTypes) VALUES(?)"
                    oleWriteCommand.Parameters.AddWithValue("?", dtShiftChanges.Tables(0).Rows(iLoopCounter).Item(0))
                ElseIf dtShiftChanges.Tables(0).Rows(iLoopCounter).RowState = DataRowState.Modified Then
                    ' Keeps the edited name, then RejectChanges restores the original for the
                    ' WHERE clause; renaming Night to Late binds Late, then Night.
                    shiftName = dtShiftChanges.Tables(0).Rows(iLoopCounter).Item(0)
                    dtShiftChanges.Tables(0).Rows(iLoopCounter).RejectChanges()
                    sqlChangesString = "UPDATE ShiftType SET ShiftTypes = ? WHERE ShiftTypes = ?"
                    oleWriteCommand.Parameters.AddWithValue("?", shiftName)
                    oleWriteCommand.Parameters.AddWithValue("?", dtShiftChanges.Tables(0).Rows(iLoopCounter).Item(0))
                ElseIf dtShiftChanges.Tables(0).Rows(iLoopCounter).RowState = DataRowState.Deleted Then
                    ' A deleted row's values can't be read until RejectChanges undoes the deletion
                    ' in this copy.
                    dtShiftChanges.Tables(0).Rows(iLoopCounter).RejectChanges()
                    shiftName = dtShiftChanges.Tables(0).Rows(iLoopCounter).Item(0)
                    sqlChangesString = "DELETE FROM  ShiftType WHERE ShiftTypes = ?"
                    oleWriteCommand.Parameters.AddWithValue("?", dtShiftChanges.Tables(0).Rows(iLoopCounter).Item(0))
                End If
                oleWriteCommand.CommandText = sqlChangesString
                oleWriteCommand.ExecuteNonQuery()

            Next
        End If
        ' The form closes whether or not anything was written.
        Close()
    End Sub
End Class

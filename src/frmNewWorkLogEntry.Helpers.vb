' Supports the work log entry form with database lookups, database updates and field validation
' handlers, all run through the form's WorkLogDB connection and mostly keyed by the work order
' number on the form. Each lookup fills a DataSet through an OleDbDataAdapter, reads the first
' column of the first row, turns a missing row or DBNull into a default, then disposes the adapter
' and data set. The two update routines call ExecuteNonQuery, so WorkLogDB must already be open
' when they run, whereas Fill opens a closed connection by itself. The validation handlers join
' time boxes onto date fields, fill the failure description, blank unknown combo entries and can
' block closing a work order.
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frmNewWorkLogEntry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the largest Downtime among this work order's ShiftLog rows. Max always yields one
    ''' row, so a work order with no logs gives DBNull and the result is 0.
    ''' </summary>
    Private Function GetHighestDowntime() As Double

        Dim sSQL As String
        Dim dTemp As Double
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataSet As DataSet
        ' OleDb binds ? placeholders by position, not by name, so the "@WorkorderNo" name is only
        ' a label and the order of AddWithValue calls must match the placeholders.
        sSQL = "SELECT Max(Downtime) From ShiftLog WHERE WorkorderNo = ?"

        objDataSet = New DataSet
        objDataAdapter = New OleDbDataAdapter(sSQL, Me.WorkLogDB)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@WorkorderNo", Me.m_WorkorderNo.Text)
        objDataAdapter.Fill(objDataSet)
        If objDataSet.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(objDataSet.Tables(0).Rows(0).Item(0)) Then
                dTemp = CDbl(objDataSet.Tables(0).Rows(0).Item(0))
            Else
                dTemp = 0
            End If
        End If
        objDataSet.Dispose()
        objDataSet = Nothing
        objDataAdapter.Dispose()
        objDataAdapter = Nothing
        GetHighestDowntime = dTemp
    End Function

    ''' <summary>
    ''' Returns True when no ShiftLog row of the work order has Done = 'No'. When m_ID holds text,
    ''' the entry being edited is excluded; for example, if the open entry is ID 5 and is the only
    ''' 'No' row, the result is still True.
    ''' </summary>
    Private Function CheckAllOtherWorklogDoneStatus() As Boolean

        Dim bTemp As Boolean = True
        Dim sSQL As String
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataSet As DataSet
        sSQL = "SELECT Done FROM ShiftLog Where Done ='No' AND WorkorderNo = ?"
        ' The ID filter and its parameter are added under the same test, so the two positional
        ' placeholders always get two values in the right order. CLng needs m_ID to hold a number.
        If Me.m_ID.Text <> "" Then
            sSQL = sSQL & " AND ID <> ?"
        End If
        objDataSet = New DataSet
        objDataAdapter = New OleDbDataAdapter(sSQL, Me.WorkLogDB)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@WorkorderNo", Me.m_WorkorderNo.Text)
        If Me.m_ID.Text <> "" Then
            objDataAdapter.SelectCommand.Parameters.AddWithValue("@ID", CLng(Me.m_ID.Text))
        End If
        objDataAdapter.Fill(objDataSet)
        If objDataSet.Tables(0).Rows.Count > 0 Then
            bTemp = False
        Else
            bTemp = True
        End If
        objDataSet.Dispose()
        objDataSet = Nothing
        objDataAdapter.Dispose()
        objDataAdapter = Nothing

        Return bTemp
    End Function

    ''' <summary>
    ''' Sets Status to workStatus on every ShiftLog row of the work order, not only the entry on
    ''' screen. The integer is joined into the SQL text as digits, while the work order number goes
    ''' in as a parameter.
    ''' </summary>
    Private Sub UpdateAllWorkLogsStatus(ByVal workStatus As Integer)
        Dim sSQL As String
        Dim objCommand As OleDbCommand

        sSQL = ""
        objCommand = New OleDbCommand(sSQL, Me.WorkLogDB)
        sSQL = "UPDATE ShiftLog SET Status = " & workStatus & " WHERE WorkorderNo = ?"
        objCommand.CommandText = sSQL
        objCommand.Parameters.AddWithValue("@WorkorderNo", Me.m_WorkorderNo.Text)
        objCommand.ExecuteNonQuery()
        objCommand.Dispose()

    End Sub

    ''' <summary>
    ''' When the start time box loses focus with a value, m_DateStart is rebuilt as its date
    ''' formatted as a short date, a space, then the time text. txtEndTime_Validated does the same
    ''' for m_DateEnd.
    ''' </summary>
    Private Sub txtStartTime_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartTime.Validated
        If IsDBNull(Me.txtStartTime.Value) = False Then
            If txtStartTime.Text <> "" And Me.m_DateStart.Text <> "" Then
                m_DateStart.Value = Format(m_DateStart.Text, "Short Date") & " " & txtStartTime.Text
            End If
        End If
    End Sub

    Private Sub txtEndTime_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndTime.Validated
        If IsDBNull(Me.txtEndTime.Value) = False Then
            If txtEndTime.Text <> "" And Me.m_DateEnd.Text <> "" Then
                m_DateEnd.Value = Format(m_DateEnd.Text, "Short Date") & " " & txtEndTime.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty failure code clears the description. Otherwise the description comes from the
    ''' FailureCauseDescription cell of the combo's selected row in band 0.
    ''' </summary>
    Private Sub m_FailureCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FailureCode.Validated
        If m_FailureCode.Text = "" Then
            Me.txtFailureCodeDesc.Text = ""
        Else
            Dim column As UltraGridColumn
            column = m_FailureCode.DisplayLayout.Bands(0).Columns("FailureCauseDescription")
            Me.txtFailureCodeDesc.Text = m_FailureCode.SelectedRow.GetCellValue(column)
        End If
    End Sub

    ''' <summary>
    ''' Text that is not in the list triggers a message and is then blanked, so only list values
    ''' stay in the combo. An empty entry passes with no message. The next three handlers follow the
    ''' same pattern.
    ''' </summary>
    Private Sub m_Shift_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles m_Shift.ItemNotInList
        If m_Shift.Text <> "" Then
            MsgBox("Item not Found.Please select an item from the list", MsgBoxStyle.Information)
            Me.m_Shift.Text = ""
        End If
    End Sub

    Private Sub m_FailureCode_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles m_FailureCode.ItemNotInList
        If m_FailureCode.Text <> "" Then
            MsgBox("Failure code not found.Please select an item from the list", MsgBoxStyle.Information)
            Me.m_FailureCode.Text = ""
        End If
    End Sub

    Private Sub m_Employee_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles m_Employee.ItemNotInList
        If m_Employee.Text <> "" Then
            MsgBox("Employee not found.Please select an employee from the list", MsgBoxStyle.Information)
            Me.m_Employee.Text = ""
        End If
    End Sub

    Private Sub m_Done_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles m_Done.ItemNotInList
        If m_Done.Text <> "" Then
            MsgBox("Please select an item from the list", MsgBoxStyle.Information)
            Me.m_Done.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns the PMNo of the work order from Workorders, or "" when the work order has no row or
    ''' its PMNo is null.
    ''' </summary>
    Private Function GetPMNOFromWorkorder() As String
        Dim sSQL As String
        Dim stemp As String
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataSet As DataSet

        sSQL = "SELECT PMNo FROM Workorders Where WorkorderNo = ?"

        objDataSet = New DataSet
        objDataAdapter = New OleDbDataAdapter(sSQL, Me.WorkLogDB)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@WorkorderNo", Me.m_WorkorderNo.Text)
        objDataAdapter.Fill(objDataSet)
        If objDataSet.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(objDataSet.Tables(0).Rows(0).Item(0)) Then
                stemp = CStr(objDataSet.Tables(0).Rows(0).Item(0))
            Else
                stemp = ""
            End If
        Else
            stemp = ""
        End If
        objDataSet.Dispose()
        objDataSet = Nothing
        objDataAdapter.Dispose()
        objDataAdapter = Nothing
        GetPMNOFromWorkorder = stemp


    End Function

    Private Sub CloseActualPMWorkorder()
        Dim sSQL As String
        Dim objCommand As OleDbCommand
        ' Sets ActualCompDate to the end date, and NextDate to the end date plus Frequency *
        ' FreqUnits days, which the database works out with DateAdd 'd'. For example, Frequency 2
        ' and FreqUnits 7 with an end date of 1 March give 15 March. Only schedules with TypePMGen
        ' '2' are changed, and the dates are written into the SQL as text.
        sSQL = "UPDATE PMSchedule SET ActualCompDate = '" & Format(m_DateEnd.Value, "Short Date") & "',NextDate =DateAdd('d',Frequency * FreqUnits,'" & Format(m_DateEnd.Value, "Short Date") & "') WHERE PmNo = ? ANd TypePMGen = '2'"
        objCommand = New OleDbCommand(sSQL, Me.WorkLogDB)
        ' A Nothing PmNo is sent as an empty string, not as a null parameter.
        objCommand.Parameters.AddWithValue("@PmNo", If(Me.PmNo, ""))
        objCommand.ExecuteNonQuery()
        objCommand.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True only when the part's AN field equals -1, which is the value of an Access Yes/No
    ''' True. An unknown part, a null field or any other value gives False.
    ''' </summary>
    Private Function CheckAllowNegative(ByVal PartNo As String) As Boolean
        Dim sSQL As String
        Dim bTemp As Boolean
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataSet As DataSet

        sSQL = "SELECT AN FROM stockcode Where StockNo = ?"

        objDataSet = New DataSet
        objDataAdapter = New OleDbDataAdapter(sSQL, Me.WorkLogDB)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@StockNo", If(PartNo, ""))
        objDataAdapter.Fill(objDataSet)
        If objDataSet.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(objDataSet.Tables(0).Rows(0).Item(0)) Then
                If objDataSet.Tables(0).Rows(0).Item(0) = -1 Then
                    bTemp = True
                Else
                    bTemp = False
                End If
            Else
                bTemp = False
            End If
        Else
            bTemp = False
        End If
        objDataSet.Dispose()
        objDataSet = Nothing
        objDataAdapter.Dispose()
        objDataAdapter = Nothing

        CheckAllowNegative = bTemp

    End Function

    ''' <summary>
    ''' Returns the hourly salary of the selected employee. It returns 0 when no employee is
    ''' selected, when no Employees row matches, or when the salary is null.
    ''' </summary>
    Private Function GetNormalRateOfEmployee() As Double

        Dim sSQL As String
        Dim dTemp As Double
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataSet As DataSet

        ' OrElse checks for DBNull before the comparison with "", so a DBNull value never reaches
        ' that comparison.
        If IsDBNull(Me.m_Employee.Value) OrElse Me.m_Employee.Value = "" Then
        Else
            sSQL = "SELECT HourlySalary FROM Employees WHERE EmployeeNo = ?"
            objDataSet = New DataSet
            objDataAdapter = New OleDbDataAdapter(sSQL, Me.WorkLogDB)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("@EmployeeNo", CStr(Me.m_Employee.Value))
            objDataAdapter.Fill(objDataSet)
            If objDataSet.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(objDataSet.Tables(0).Rows(0).Item(0)) Then
                    dTemp = objDataSet.Tables(0).Rows(0).Item(0)
                Else
                    dTemp = 0
                End If
            Else
                dTemp = 0
            End If
        End If
        Return dTemp

    End Function

    Private Sub m_Status_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles m_Status.Validating
        ' The check applies only while the control can be edited. With status 2 and DisableCloseWO
        ' set to 1, e.Cancel keeps focus on m_Status until the value changes.
        If Me.m_Status.Value = 2 And Not m_Status.ReadOnly Then
            If My.Settings.DisableCloseWO = 1 Then
                MsgBox(" You are not allowed to close work orders from this application", MsgBoxStyle.Information)
                e.Cancel = True
            End If
        End If

    End Sub

End Class

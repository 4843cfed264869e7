' Saves a work log entry from the form's fields into the database through a single OleDbCommand on
' WorkLogDB. The command is reused for every statement. The save runs in order: it validates the
' fields, inserts or updates the workorders row, inserts a WorkorderLabor row, then inserts a
' ShiftLog row that points to that labor row. It then appends the comment to the work order text
' and, when the status is 2, runs the closing helpers. Finally it refreshes myWorkLogList and
' closes the form.
Imports System.Data.OleDb

Partial Public Class frmNewWorkLogEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The statements are OleDb commands with "?" placeholders, so each parameter binds by the
    ''' order it is added; its name does not matter. Every block below must add parameters in the
    ''' same order as its SQL columns.
    ''' </summary>
    Private Sub SaveNewWorkLogEntry()
        ' Each check shows a message and exits before any database call, so an incomplete form
        ' writes nothing.
        If m_Shift.Text = "" Or IsDBNull(m_Shift.Text) Then
            MsgBox("Please select a shift", MsgBoxStyle.Information)
            Exit Sub
        End If

        If m_Employee.Text = "" Or IsDBNull(m_Employee.Text) Then
            MsgBox("Please select an employee", MsgBoxStyle.Information)
            Exit Sub
        End If

        If m_WorkorderNo.Text = "" Or IsDBNull(m_WorkorderNo.Text) Then
            MsgBox("Please enter a work order no", MsgBoxStyle.Information)
            Exit Sub
        End If

        If cboWorkType.Text = "" Then
            MsgBox("Please select work type", MsgBoxStyle.Information)
            Exit Sub
        End If

        If cboWorkTrade.Text = "" Then
            MsgBox("Please select work trade", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Status 2 is the closing case: Done must be "Yes". If CheckAllOtherWorklogDoneStatus
        ' returns False, the user must confirm; answering No abandons the whole save.
        If m_Status.Value = 2 Then
            If m_Done.Value <> "Yes" Then
                MsgBox("Please set Done to Yes first before closing the work order", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim noUpdates As Boolean = CheckAllOtherWorklogDoneStatus()

            If noUpdates = False Then
                Dim res As MsgBoxResult = MsgBox("There are work logs for this work order that has not been completed yet.Do you still wish to close this work order?", MsgBoxStyle.YesNo)
                If res = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' A problem description is required only when a new work order is being created.
        If isNewWO Then
            If txtProbDesc.Text = "" Then
                MsgBox("Please enter Problem Description", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        Dim strWorklogCmd As String = ""
        Dim laborId As Integer
        ' The command is created with empty text; each block sets CommandText before it executes.
        Dim cmdInsWorklog As New OleDbCommand(strWorklogCmd, WorkLogDB)
        If isNewWO Then
            ' The new number is written back into m_WorkorderNo, so every later statement refers
            ' to the newly created work order.
            m_WorkorderNo.Value = getLastWorkorderNo()

            ' Now is evaluated by the database, and WorkStatus and WorkPriority always start at 1
            ' for a new work order.
            strWorklogCmd = "INSERT INTO workorders(WorkorderNo,DateReceived,AssetNo,LocationNo,ProblemDescription,FailureCauseCode,WorkType,WOTrade,Downtime,WorkStatus,WorkPriority) " & _
                             "Values (?,Now,?,?,?,?,?,?,?,1,1)"
            cmdInsWorklog.Parameters.AddWithValue("@WorkorderNo", CStr(m_WorkorderNo.Value))
            ' Empty asset, location and downtime are stored as DBNull, while an empty type or
            ' trade becomes "0".
            cmdInsWorklog.Parameters.AddWithValue("@AssetNo", IIf(m_Assets.Text = "", DBNull.Value, m_Assets.Text))
            cmdInsWorklog.Parameters.AddWithValue("@LocationNo", IIf(m_Location.Value = "", DBNull.Value, CStr(m_Location.Value)))
            ' Single quotes are removed from the description before storing; comments are handled
            ' the same way further down.
            cmdInsWorklog.Parameters.AddWithValue("@ProblemDescription", Replace(txtProbDesc.Text, "'", ""))
            cmdInsWorklog.Parameters.AddWithValue("@FailureCauseCode", CStr(m_FailureCode.Value))
            cmdInsWorklog.Parameters.AddWithValue("@WorkType", IIf(CStr(cboWorkType.Value) = "", "0", CStr(cboWorkType.Value)))
            cmdInsWorklog.Parameters.AddWithValue("@WOTrade", IIf(CStr(cboWorkTrade.Value) = "", "0", CStr(cboWorkTrade.Value)))
            cmdInsWorklog.Parameters.AddWithValue("@Downtime", IIf(CStr(m_DownTime.Value) = "", DBNull.Value, CStr(m_DownTime.Value)))

            cmdInsWorklog.CommandText = strWorklogCmd
            cmdInsWorklog.ExecuteNonQuery()
        Else
            'update workorders
            strWorklogCmd = "Update Workorders SET " & "WorkStatus = ?," & _
                                                        "AssetNo=?," & _
                                                        "FailureCauseCode=?," & _
                                                        "LocationNo =?," & _
                                                        "WorkType = ?, " + _
                                                        "WoTrade = ?"
            cmdInsWorklog.Parameters.AddWithValue("@WorkStatus", CStr(m_Status.Value))
            cmdInsWorklog.Parameters.AddWithValue("@AssetNo", IIf(m_Assets.Text = "", DBNull.Value, m_Assets.Text))
            cmdInsWorklog.Parameters.AddWithValue("@FailureCauseCode", m_FailureCode.Text)
            cmdInsWorklog.Parameters.AddWithValue("@LocationNo", IIf(m_Location.Value = "", DBNull.Value, CStr(m_Location.Value)))
            cmdInsWorklog.Parameters.AddWithValue("@WorkType", CStr(cboWorkType.Value))
            cmdInsWorklog.Parameters.AddWithValue("@WoTrade", CStr(cboWorkTrade.Value))
            ' Downtime is updated only when the entered value is at least GetHighestDowntime().
            ' For example, if 5 is entered and the highest is 3, the column is set; if 2 is
            ' entered, Downtime is left unchanged and neither the clause nor its parameter is
            ' added.
            If m_DownTime.Text <> "" Then
                If CDbl(m_DownTime.Text) >= GetHighestDowntime() Then
                    strWorklogCmd += ", Downtime = ?"
                    cmdInsWorklog.Parameters.AddWithValue("@Downtime", m_DownTime.Text)
                End If
            End If

            ' The WHERE clause is appended after the optional Downtime clause, so the WorkorderNo
            ' parameter is always last, matching its placeholder.
            strWorklogCmd += " WHERE WorkorderNo = ?"
            cmdInsWorklog.Parameters.AddWithValue("@WorkorderNo", m_WorkorderNo.Text)
            cmdInsWorklog.CommandText = strWorklogCmd
            cmdInsWorklog.ExecuteNonQuery()
        End If

        ' Labor cost is the employee's normal rate times hours; for example, a rate of 20 and 3
        ' hours gives 60. Empty hours give a cost of 0, and the TotHour parameter is then "0".
        Dim laborCost As Double = GetNormalRateOfEmployee()
        If m_Hours.Value = "" Then
            laborCost = 0
        Else
            laborCost = laborCost * m_Hours.Value
        End If

        strWorklogCmd = "INSERT INTO WorkorderLabor(WorkorderNo,EmployeeNo,Comment,TotHour,HourlySalary,StartDate,EndDate,TotCost) " &
                        "VALUES (?,?,?,?,?,?,?,?)"
        ' Clearing is needed because both work order branches left their parameters on the shared
        ' command.
        cmdInsWorklog.Parameters.Clear()
        cmdInsWorklog.Parameters.AddWithValue("@WorkorderNo", CStr(m_WorkorderNo.Value))
        cmdInsWorklog.Parameters.AddWithValue("@EmployeeNo", CStr(m_Employee.Value))
        cmdInsWorklog.Parameters.AddWithValue("@Comment", Replace(CStr(m_Comments.Value), "'", ""))
        cmdInsWorklog.Parameters.AddWithValue("@TotHour", IIf(CStr(m_Hours.Value) = "", "0", CStr(m_Hours.Value)))
        ' The hourly rate is fetched again here rather than reusing the value multiplied into
        ' laborCost.
        cmdInsWorklog.Parameters.AddWithValue("@HourlySalary", GetNormalRateOfEmployee())
        cmdInsWorklog.Parameters.AddWithValue("@StartDate", m_DateStart.Value)
        cmdInsWorklog.Parameters.AddWithValue("@EndDate", m_DateEnd.Value)
        cmdInsWorklog.Parameters.AddWithValue("@TotCost", laborCost)

        cmdInsWorklog.CommandText = strWorklogCmd
        cmdInsWorklog.ExecuteNonQuery()

        cmdInsWorklog.Parameters.Clear()
        ' The highest WorkorderLaborId is read and saved as the ShiftLog LaborCode, linking the
        ' shift record to the labor row inserted just before.
        cmdInsWorklog.CommandText = "SELECT MAx(WorkorderLaborId) FROM WorkorderLabor"
        laborId = cmdInsWorklog.ExecuteScalar
        ' The VALUES list is built in three pieces that together hold fifteen placeholders, one
        ' for each listed column.
        strWorklogCmd = "INSERT INTO ShiftLog(DT,Shift, EmployeeNo, Hours, WorkOrderNo, Status, Asset, Done, FailureCode, DownTime, Comments, LocationNo,DateStart,DateEnd,LaborCode) " &
                        " VALUES (?, ?, ?, ?, ?,"
        strWorklogCmd = strWorklogCmd & "?,?, ?, ?,"
        strWorklogCmd = strWorklogCmd & "?, ?, ?,?,?,?)"
        cmdInsWorklog.Parameters.AddWithValue("@DT", shiftTime)
        cmdInsWorklog.Parameters.AddWithValue("@Shift", m_Shift.Text)
        cmdInsWorklog.Parameters.AddWithValue("@EmployeeNo", m_Employee.Text)
        cmdInsWorklog.Parameters.AddWithValue("@Hours", IIf(m_Hours.Text = "", DBNull.Value, m_Hours.Text))
        cmdInsWorklog.Parameters.AddWithValue("@WorkOrderNo", m_WorkorderNo.Text)
        cmdInsWorklog.Parameters.AddWithValue("@Status", CStr(m_Status.Value))
        cmdInsWorklog.Parameters.AddWithValue("@Asset", CStr(m_Assets.Value))
        cmdInsWorklog.Parameters.AddWithValue("@Done", m_Done.Text)
        cmdInsWorklog.Parameters.AddWithValue("@FailureCode", m_FailureCode.Text)
        cmdInsWorklog.Parameters.AddWithValue("@DownTime", IIf(m_DownTime.Text = "", DBNull.Value, m_DownTime.Text))
        cmdInsWorklog.Parameters.AddWithValue("@Comments", Replace(m_Comments.Text, "'", ""))
        cmdInsWorklog.Parameters.AddWithValue("@LocationNo", CStr(m_Location.Value))
        cmdInsWorklog.Parameters.AddWithValue("@DateStart", m_DateStart.Value)
        cmdInsWorklog.Parameters.AddWithValue("@DateEnd", m_DateEnd.Value)
        cmdInsWorklog.Parameters.AddWithValue("@LaborCode", laborId)
        cmdInsWorklog.CommandText = strWorklogCmd
        cmdInsWorklog.ExecuteNonQuery()

        cmdInsWorklog.Parameters.Clear()
        ' ActionTaken is extended with a line break followed by the comment, so each saved entry
        ' adds a new line to it.
        cmdInsWorklog.CommandText = "UPDATE workorders SET ActionTaken = ActionTaken & ?" & _
            " Where Workorderno = ?"
        cmdInsWorklog.Parameters.AddWithValue("@ActionTaken", vbCrLf & Replace(m_Comments.Text, "'", ""))
        cmdInsWorklog.Parameters.AddWithValue("@Workorderno", m_WorkorderNo.Text)
        cmdInsWorklog.ExecuteNonQuery()

        ' For a closed work order, UpdateClosedWorkorders runs first. PmNo is stored in a
        ' class-level field, and the PM work order is closed only when that field is not empty.
        If m_Status.Value = 2 Then
            UpdateClosedWorkorders()
            PmNo = GetPMNOFromWorkorder()
            If PmNo <> "" Then
                'Close the PM Workorder as well.
                CloseActualPMWorkorder()
            End If
        End If

        If cboWorkType.Value <> 2 Then 'Non PM work type
            ' Depending on the work type, one of two settings decides whether the comment is also
            ' appended to ProblemDescription. Both branches run the same statement.
            If My.Settings.OverideNonPmDesc = 1 Then
                cmdInsWorklog.Parameters.Clear()
                cmdInsWorklog.CommandText = "UPDATE workorders SET ProblemDescription = ProblemDescription + ?" & _
                        " Where Workorderno = ?"
                cmdInsWorklog.Parameters.AddWithValue("@ProblemDescription", vbCrLf & Replace(m_Comments.Text, "'", ""))
                cmdInsWorklog.Parameters.AddWithValue("@Workorderno", m_WorkorderNo.Text)
                cmdInsWorklog.ExecuteNonQuery()
            End If
        Else
            'Pm work type
            If My.Settings.OveridePmDesc = 1 Then
                cmdInsWorklog.Parameters.Clear()
                cmdInsWorklog.CommandText = "UPDATE workorders SET ProblemDescription = ProblemDescription + ?" & _
                                                " Where Workorderno = ?"
                cmdInsWorklog.Parameters.AddWithValue("@ProblemDescription", vbCrLf & Replace(m_Comments.Text, "'", ""))
                cmdInsWorklog.Parameters.AddWithValue("@Workorderno", m_WorkorderNo.Text)
                cmdInsWorklog.ExecuteNonQuery()
            End If
        End If

        cmdInsWorklog.Dispose()
        ' The list is refreshed after all writes so it shows the new entry, and only then is the
        ' form closed and disposed.
        myWorkLogList.PopulateWorkLogList()

        MsgBox("Work Log Created", MsgBoxStyle.Information)
        Me.Close()
        Me.Dispose()
    End Sub


End Class

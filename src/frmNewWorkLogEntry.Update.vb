' Saves edits to a work log and drives the form's field behaviour. UpdateNewWorkLogEntry checks
' the required fields, then reuses one OLE DB command on the shared WorkLogDB connection for a
' fixed sequence of writes: the ShiftLog row, its Workorders row, an optional WorkorderLabor row,
' the closing steps, and ISSUE inserts for newly added part rows. After the writes it refreshes
' the lists. GetWorktypeFromWorkorder reads the work order's type and status into the isPreventive
' and isClosed fields and locks or unlocks controls from them. The event handlers keep description
' boxes in step with combo selections and trim non-numeric input in the hours and downtime fields.
Imports System.Data.OleDb

Partial Public Class frmNewWorkLogEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each validation failure shows a message and exits before any database write, so a rejected
    ''' save changes nothing. Checks run in order: shift, employee, work order number, then the
    ''' closing rules.
    ''' </summary>
    Private Sub UpdateNewWorkLogEntry()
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
        ' Status 2 is treated as closing the work order. Done must already read "Yes". If
        ' CheckAllOtherWorklogDoneStatus returns False, the user must confirm, and answering No
        ' cancels the whole save.
        If m_Status.Value = 2 Then
            If m_Done.Value <> "Yes" Then
                MsgBox("Please set Done to Yes first before closing the work order", MsgBoxStyle.Information)
                Exit Sub
            End If
            If CheckAllOtherWorklogDoneStatus() = False Then
                If MsgBox("There are work logs for this work order that has not been completed yet." & _
                          "Do you still wish to close this work order?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If


        ' One command object is created for the whole method. Its CommandText and parameter list
        ' are replaced before each statement, so every Parameters.Clear call is needed to stop
        ' values leaking into the next statement.
        Dim oleQuery As String = ""
        Dim rowIndex As Integer
        Dim addedPartRows As DataTable
        Dim cmdQuery As New OleDbCommand(oleQuery, WorkLogDB)

        Dim LaborCost As Double

        ' OLE DB parameters are matched by position, not name, so each optional "?" here must be
        ' paired with an AddWithValue call under the same condition and in the same order below.
        ' The optional Hours and Downtime pieces each carry their own trailing comma. Dates are
        ' parameters too, so the machine's culture does not change how they are read.
        oleQuery = "UPDATE ShiftLog SET " _
                                & "Shift = ?, " _
                                & "EmployeeNo = ?" _
                                & IIf(m_Hours.Text <> "", ",Hours=?,", ",") _
                                & "WorkOrderNo = ?, " _
                                & "Status = ?, " _
                                & "Asset =" + IIf(m_Assets.Text = "", "NULL", "?") + ", " _
                                & "Done = ?, " _
                                & "FailureCode = ?" _
                                & IIf(m_DownTime.Text <> "", ",Downtime =?,", ",") _
                                & "Comments = ?, " _
                                & "LocationNo = ?," _
                                & "DateStart =?," _
                                & "DateEnd =?" _
                                 & " WHERE ID =?"

        ' Worked count: with Hours, Asset and Downtime all blank, 11 parameters are added; with
        ' all three filled, 14. A blank asset is written as a literal NULL and gets no parameter.
        cmdQuery.CommandText = oleQuery
        cmdQuery.Parameters.Clear()
        cmdQuery.Parameters.AddWithValue("?", m_Shift.Text)
        cmdQuery.Parameters.AddWithValue("?", m_Employee.Text)
        If m_Hours.Text <> "" Then
            cmdQuery.Parameters.AddWithValue("?", m_Hours.Text)
        End If
        cmdQuery.Parameters.AddWithValue("?", m_WorkorderNo.Text)
        cmdQuery.Parameters.AddWithValue("?", Convert.ToString(m_Status.Value))
        If m_Assets.Text <> "" Then
            cmdQuery.Parameters.AddWithValue("?", m_Assets.Text)
        End If
        cmdQuery.Parameters.AddWithValue("?", m_Done.Text)
        cmdQuery.Parameters.AddWithValue("?", m_FailureCode.Text)
        If m_DownTime.Text <> "" Then
            cmdQuery.Parameters.AddWithValue("?", Convert.ToString(m_DownTime.Value))
        End If
        ' Apostrophes are stripped from the comment text before it is stored. The labor update
        ' below does the same.
        cmdQuery.Parameters.AddWithValue("?", Replace(m_Comments.Text, "'", ""))
        cmdQuery.Parameters.AddWithValue("?", Convert.ToString(m_Location.Value))
        cmdQuery.Parameters.AddWithValue("?", m_DateStart.Value)
        cmdQuery.Parameters.AddWithValue("?", m_DateEnd.Value)
        cmdQuery.Parameters.AddWithValue("?", m_ID.Text)

        ' WorkLogDB must already be open, because nothing in this method opens it. An exception
        ' here or in any later write stops the sequence, and earlier writes are not rolled back.
        cmdQuery.ExecuteNonQuery()

        ' Asset and location fall back to inline NULL when blank, matching the conditional
        ' parameters below. Status is passed as the raw control value here, whereas the ShiftLog
        ' update converted it to a string.
        oleQuery = "Update Workorders SET " _
                     & "WorkStatus = ?," _
                     & "AssetNo=" + IIf(m_Assets.Text = "", "NULL", "?") + ", " _
                     & "FailureCauseCode=?," _
                     & "LocationNo =" + IIf(m_Location.Value = "", "NULL", "?") + "," _
                     & "WorkType = ?, " _
                     & "WoTrade = ? "
        cmdQuery.Parameters.Clear()
        cmdQuery.Parameters.AddWithValue("?", m_Status.Value)
        If m_Assets.Text <> "" Then
            cmdQuery.Parameters.AddWithValue("?", m_Assets.Text)
        End If
        cmdQuery.Parameters.AddWithValue("?", m_FailureCode.Text)
        If m_Location.Value <> "" Then
            cmdQuery.Parameters.AddWithValue("?", Convert.ToString(m_Location.Value))
        End If
        cmdQuery.Parameters.AddWithValue("?", cboWorkType.Value)
        cmdQuery.Parameters.AddWithValue("?", cboWorkTrade.Value)
        ' Downtime is appended to the SQL and parameter list only when the entered value is at
        ' least what GetHighestDowntime returns. The WHERE clause and its parameter are added
        ' afterwards so that positional order still matches.
        If (m_DownTime.Text <> "" AndAlso CDbl(m_DownTime.Text) >= GetHighestDowntime()) Then
            oleQuery = oleQuery & ", Downtime = ?"
            cmdQuery.Parameters.AddWithValue("?", m_DownTime.Text)
        End If
        oleQuery = oleQuery & " WHERE WorkorderNo = ?"
        cmdQuery.Parameters.AddWithValue("?", m_WorkorderNo.Text)

        cmdQuery.CommandText = oleQuery
        cmdQuery.ExecuteNonQuery()

        ' Labor cost is the employee's normal rate times hours. For example, a rate of 20 and 1.5
        ' hours gives 30; blank hours give 0.
        LaborCost = GetNormalRateOfEmployee()
        If m_Hours.Value = "" Then
            LaborCost = 0
        Else
            LaborCost = LaborCost * m_Hours.Value
        End If

        ' The labor row is updated only when txtLaborId holds an ID; with it blank, no labor row
        ' is written. Blank hours are stored as "0". The rate is fetched again for HourlySalary.
        If txtLaborId.Text <> "" Then
            oleQuery = "UPDATE WorkorderLabor Set EmployeeNo =?," _
                            & "Comment =?,TotHour = ?" _
                            & ",HourlySalary =?" _
                            & ",StartDate=?,EndDate =?," _
                            & "TotCost = ? WHERE WorkorderLaborID = ?"
            cmdQuery.CommandText = oleQuery
            cmdQuery.Parameters.Clear()
            cmdQuery.Parameters.AddWithValue("?", Convert.ToString(m_Employee.Value))
            cmdQuery.Parameters.AddWithValue("?", Replace(m_Comments.Text, "'", ""))
            cmdQuery.Parameters.AddWithValue("?", IIf(CStr(m_Hours.Value) = "", "0", Convert.ToString(m_Hours.Value)))
            cmdQuery.Parameters.AddWithValue("?", CStr(GetNormalRateOfEmployee()))
            cmdQuery.Parameters.AddWithValue("?", m_DateStart.Value)
            cmdQuery.Parameters.AddWithValue("?", m_DateEnd.Value)
            cmdQuery.Parameters.AddWithValue("?", CStr(LaborCost))
            cmdQuery.Parameters.AddWithValue("?", txtLaborId.Text)
            cmdQuery.ExecuteNonQuery()
        End If

        ' The closing steps run only after both updates succeed. PmNo is a class-level field set
        ' here, and CloseActualPMWorkorder runs only when the work order yields a non-empty PM
        ' number.
        If m_Status.Value = 2 Then
            UpdateClosedWorkorders()

            PmNo = GetPMNOFromWorkorder()
            If PmNo <> "" Then
                CloseActualPMWorkorder()
            End If
        End If

        ' GetChanges returns only the rows added since changes were last accepted, or Nothing when
        ' there are none. That null case is why the branch below exists.
        addedPartRows = dtPartList.Tables(0).GetChanges(DataRowState.Added)
        rowIndex = 0

        If addedPartRows Is Nothing Then
            'Nothing to update
        Else
            ' Each added part row becomes one ISSUE insert tied to the current work order number.
            ' "Avg Price" goes through CDbl before becoming a string, so a non-numeric price
            ' throws here.
            For rowIndex = 0 To (addedPartRows.Rows.Count - 1)
                oleQuery = "INSERT INTO ISSUE(StockNo,DateIssue,QtyIssue,WoNo,Price3) " & _
                     "Values (?,?,?,?,?)"
                cmdQuery.CommandText = oleQuery
                cmdQuery.Parameters.Clear()
                cmdQuery.Parameters.AddWithValue("?", Convert.ToString(addedPartRows.Rows(rowIndex)("StockNo")))
                cmdQuery.Parameters.AddWithValue("?", Convert.ToString(addedPartRows.Rows(rowIndex)("DateIssue")))
                cmdQuery.Parameters.AddWithValue("?", Convert.ToString(addedPartRows.Rows(rowIndex)("Quantity")))
                cmdQuery.Parameters.AddWithValue("?", m_WorkorderNo.Text)
                cmdQuery.Parameters.AddWithValue("?", CStr(CDbl(addedPartRows.Rows(rowIndex)("Avg Price"))))
                cmdQuery.ExecuteNonQuery()
            Next
            addedPartRows.Dispose()
        End If

        cmdQuery.Dispose()

        ' The refreshes and the success message are reached only if every write above completed
        ' without an exception.
        PopulateMaterialList()
        myWorkLogList.PopulateWorkLogList()
        MsgBox("Work Log Updated", MsgBoxStyle.Information)
    End Sub


    ''' <summary>
    ''' A cleared field is reset to 0. Non-numeric text loses its last character, on the assumption
    ''' that the bad character was just typed: "1.5a" becomes "1.5". Assigning Text can raise this
    ''' handler again, which rechecks the shortened value.
    ''' </summary>
    Private Sub m_Hours_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Hours.ValueChanged
        If m_Hours.Text = "" Then
            m_Hours.Value = 0
        End If

        If Not IsNumeric(m_Hours.Text) Then
            MsgBox("Invalid Number of hours entered", MsgBoxStyle.Information)
            m_Hours.Text = m_Hours.Text.Remove(m_Hours.Text.Length - 1, 1)
        End If
    End Sub


    ''' <summary>
    ''' Blank downtime is allowed and left blank, so the save leaves Downtime out of both updates.
    ''' Otherwise it follows the same trimming rule as the hours handler.
    ''' </summary>
    Private Sub m_DownTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_DownTime.ValueChanged
        If m_DownTime.Text <> "" Then
            If Not IsNumeric(m_DownTime.Text) Then
                MsgBox("Invalid downtime hours entered", MsgBoxStyle.Information)
                m_DownTime.Text = m_DownTime.Text.Remove(m_DownTime.Text.Length - 1, 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the first matching Workorders row is used. A WorkType of 2 or 7 marks the work order
    ''' preventive; a WorkStatus of 2 or 3 marks it closed. When no row matches, both flags keep
    ''' their previous values, yet the control states below are still set from them. A null WONo is
    ''' sent as an empty string.
    ''' </summary>
    Public Sub GetWorktypeFromWorkorder(ByVal WONo As String)
        Dim myOleDbDataSet As DataSet = New DataSet
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim SQl As String

        SQl = "Select WorkType,WorkStatus,WoTrade FROM Workorders WHERE WorkorderNo =?"
        myOleDbDataAdapter = New OleDbDataAdapter(SQl, WorkLogDB)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("?", If(WONo, ""))
        myOleDbDataAdapter.Fill(myOleDbDataSet)

        If myOleDbDataSet.Tables(0).Rows.Count > 0 Then
            If myOleDbDataSet.Tables(0).Rows(0).Item(0) = 2 Or _
                   myOleDbDataSet.Tables(0).Rows(0).Item(0) = 7 Then
                cboWorkType.Value = myOleDbDataSet.Tables(0).Rows(0).Item(0)
                cboWorkTrade.Value = myOleDbDataSet.Tables(0).Rows(0).Item(2)
                isPreventive = True

            Else
                cboWorkType.Value = myOleDbDataSet.Tables(0).Rows(0).Item(0)
                cboWorkTrade.Value = myOleDbDataSet.Tables(0).Rows(0).Item(2)


                isPreventive = False
            End If
            If myOleDbDataSet.Tables(0).Rows(0).Item(1) = 2 Or _
               myOleDbDataSet.Tables(0).Rows(0).Item(1) = 3 Then
                isClosed = True
            Else
                isClosed = False

            End If
        End If
        myOleDbDataSet.Dispose()
        myOleDbDataAdapter.Dispose()
        ' A closed work order locks every edit field and disables save, add and delete. When open,
        ' m_WorkorderNo and txtProbDesc stay read-only either way. A preventive work order
        ' additionally locks asset, location, type and trade and disables asset search.
        If isClosed = True Then
            m_Assets.ReadOnly = True
            m_Comments.ReadOnly = True
            m_Done.ReadOnly = True
            m_DownTime.ReadOnly = True
            m_FailureCode.ReadOnly = True
            m_Hours.ReadOnly = True
            m_ID.ReadOnly = True
            m_Location.ReadOnly = True
            m_Shift.ReadOnly = True
            m_Status.ReadOnly = True
            m_WorkorderNo.ReadOnly = True
            btnSave.Enabled = False
            cmdAdd.Enabled = False
            cmdDIAdd.Enabled = False
            cmdDelete.Enabled = False
            cmdDeleteDi.Enabled = False
            txtProbDesc.ReadOnly = True
            cboWorkTrade.ReadOnly = True
            cboWorkType.ReadOnly = True
        Else
            m_Assets.ReadOnly = False
            m_Comments.ReadOnly = False
            m_Done.ReadOnly = False
            m_DownTime.ReadOnly = False
            m_FailureCode.ReadOnly = False
            m_Hours.ReadOnly = False
            m_ID.ReadOnly = False
            m_Location.ReadOnly = False
            m_Shift.ReadOnly = False
            m_Status.ReadOnly = False
            cboWorkTrade.ReadOnly = False
            cboWorkType.ReadOnly = False
            m_WorkorderNo.ReadOnly = True
            If isPreventive = True Then
                m_Assets.ReadOnly = True
                m_Location.ReadOnly = True
                m_FailureCode.ReadOnly = False
                m_DownTime.ReadOnly = False
                cboWorkType.ReadOnly = True
                cboWorkTrade.ReadOnly = True
                txtProbDesc.ReadOnly = True
                btnAssetSearch.Enabled = False
            Else
                m_Assets.ReadOnly = False
                m_Location.ReadOnly = False
                m_FailureCode.ReadOnly = False
                m_DownTime.ReadOnly = False
                cboWorkType.ReadOnly = False
                cboWorkTrade.ReadOnly = False
                m_Comments.ReadOnly = False
                txtProbDesc.ReadOnly = True
                btnAssetSearch.Enabled = True

            End If
            cmdAdd.Enabled = True
            cmdDIAdd.Enabled = True
            cmdDelete.Enabled = True
            cmdDeleteDi.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Marks the form as creating a work order: "&lt;NEW&gt;" stands in for the number, status is
    ''' fixed at 1, and work type defaults to 3, the same fallback cboWorkType_Validating uses.
    ''' </summary>
    Private Sub cmdNewWo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewWo.Click


        m_WorkorderNo.Text = "<NEW>"
        m_WorkorderNo.ReadOnly = True
        m_Status.Value = 1
        m_Status.ReadOnly = True
        cboWorkType.Value = 3

        isNewWO = True
    End Sub
    ''' <summary>
    ''' Next number is the top WorkorderNo plus one, left-padded with zeros to ten characters. For
    ''' example, 41 becomes 42, and 42 becomes "0000000042". With an empty table the result is
    ''' "0000000001".
    ''' </summary>
    Private Function getLastWorkorderNo() As String
        Dim myOleDbDataSet As DataSet = New DataSet
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim SQl As String

        Dim WONo As String
        Dim i As Int16
        SQl = "SELECT Top 1 WorkorderNo FROM workorders ORDER By WorkorderNo Desc"
        myOleDbDataAdapter = New OleDbDataAdapter(SQl, WorkLogDB)
        myOleDbDataAdapter.Fill(myOleDbDataSet)

        If myOleDbDataSet.Tables(0).Rows.Count > 0 Then

            WONo = CLng(myOleDbDataSet.Tables(0).Rows(0).Item(0)) + 1

        Else
            WONo = 1
        End If
        ' The loop bounds are fixed when the loop starts, so it adds 10 minus the starting length
        ' zeros. A value already ten or more characters long gets no padding.
        For i = WONo.Length To 9
            WONo = "0" & WONo
        Next


        Return WONo
    End Function

    ''' <summary>
    ''' A blank asset clears the description. Otherwise the AssetDescription cell of the selected
    ''' row is shown, which assumes a row is selected whenever the value is non-blank.
    ''' </summary>
    Private Sub m_Assets_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Assets.Validated
        If m_Assets.Value = "" Then
            txtAssetNo.Value = ""
            Exit Sub
        End If
        With m_Assets
            Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = .DisplayLayout.Bands(0).Columns("AssetDescription")

            txtAssetNo.Text = CStr(.SelectedRow.GetCellValue(Column))
        End With
    End Sub

    ''' <summary>
    ''' Unlike the Validated handler, this also calls GetAssetLocation. Setting m_Location there
    ''' fires m_Location_ValueChanged, which updates the location description in turn.
    ''' </summary>
    Private Sub m_Assets_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Assets.ValueChanged
        If m_Assets.Text = "" Then
            txtAssetNo.Text = ""
            Exit Sub
        End If
        With m_Assets
            Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = .DisplayLayout.Bands(0).Columns("AssetDescription")
            txtAssetNo.Text = CStr(.SelectedRow.GetCellValue(Column))
            GetAssetLocation()
        End With
    End Sub

    Private Sub m_Location_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Location.ValueChanged

        If m_Location.Text = "" Then
            txtLocationDesc.Text = ""
            Exit Sub
        End If
        With m_Location
            Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = .DisplayLayout.Bands(0).Columns("LocationDescription")
            txtLocationDesc.Text = CStr(.SelectedRow.GetCellValue(Column))
        End With
    End Sub
    ''' <summary>
    ''' Looks up the asset's LocationNo and copies it into m_Location. When the asset has no Assets
    ''' row, the current location is left unchanged.
    ''' </summary>
    Private Sub GetAssetLocation()
        Dim SQl As String
        Dim myOleDbDataSet As DataSet = New DataSet
        Dim myOleDbDataAdapter As OleDbDataAdapter
        SQl = "SELECT LocationNo FROM Assets WHERE AssetNumber = ?"
        myOleDbDataAdapter = New OleDbDataAdapter(SQl, WorkLogDB)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("?", Convert.ToString(m_Assets.Value))
        myOleDbDataAdapter.Fill(myOleDbDataSet)

        If myOleDbDataSet.Tables(0).Rows.Count > 0 Then
            m_Location.Value = myOleDbDataSet.Tables(0).Rows(0).Item(0)
        End If
        myOleDbDataSet.Dispose()
        myOleDbDataAdapter.Dispose()

    End Sub

    Private Sub m_Employee_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Employee.ValueChanged

    End Sub

    ''' <summary>
    ''' Shows the FirstName cell of the selected employee row, or clears the name when the employee
    ''' is blank.
    ''' </summary>
    Private Sub m_Employee_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Employee.Validated
        If m_Employee.Text = "" Then
            txtEmployeeName.Text = ""
            Exit Sub
        End If
        With m_Employee
            Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = .DisplayLayout.Bands(0).Columns("FirstName")
            txtEmployeeName.Text = CStr(.SelectedRow.GetCellValue(Column))
        End With
    End Sub

    ''' <summary>
    ''' Work type 2 is refused only while the combo is editable, and is reset to 3. A preventive
    ''' work order loaded with type 2 keeps its value because GetWorktypeFromWorkorder makes the
    ''' combo read-only.
    ''' </summary>
    Private Sub cboWorkType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboWorkType.Validating
        If cboWorkType.Value = 2 And cboWorkType.ReadOnly = False Then
            MsgBox("Invalid Selection.This work type is auto generated by CWorks", MsgBoxStyle.Information)
            cboWorkType.Value = 3
        End If
    End Sub

    ''' <summary>
    ''' Hours are the whole minutes between start and end divided by 60, rounded to two places. For
    ''' example, 08:00 to 10:20 is 140 minutes, giving 2.33. An end before the start gives a
    ''' negative value. Setting m_Hours fires its numeric check.
    ''' </summary>
    Private Sub cmdCalculateManHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculateManHours.Click

        If (CStr(m_DateStart.Value) <> "" And CStr(m_DateEnd.Value) <> "") Then
            m_Hours.Value = FormatNumber((DateDiff(DateInterval.Minute, m_DateStart.Value, m_DateEnd.Value) / 60), 2)
        End If


    End Sub

    Private Sub m_FailureCode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FailureCode.ValueChanged

    End Sub
End Class

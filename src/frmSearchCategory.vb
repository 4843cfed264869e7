' Lets the user combine a date range, asset, employee and work status into a SQL WHERE clause and
' passes it back to the work-log form in myWorkLogEntry. On load, three lookup queries fill the
' combos through one shared helper that uses WorkLogDB. The date pickers default to the last two
' months. The caller must set both public fields before showing the form, since loading reads
' WorkLogDB and submitting calls into myWorkLogEntry. Submitting stops at the first ticked
' criterion left empty and then neither calls back nor closes.
Partial Public Class frmSearchCategory

    Public myWorkLogEntry As frmWorkLogEntry
    Public WorkLogDB As OleDb.OleDbConnection

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This has no Handles clause; it opens frmSearchList as a modal dialog owned by this form.
    ''' </summary>
    Private Sub btnAssetSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mySearchList As New frmSearchList
        mySearchList.ShowDialog(Me)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' blnDataFilterExists records whether WHERE has been written, so later criteria join with AND.
    ''' For example, ticking date and status gives " WHERE DT BETWEEN #..# And #..# AND
    ''' WorkStatus.WorkStatus ='Open'". With nothing ticked, strFilter stays empty.
    ''' </summary>
    Private Sub btnSubmitSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitSearch.Click
        Dim blnDataFilterExists As Boolean
        Dim strFilter As String = ""

        If m_DateRangeTick.Checked = True Then
            If m_StartDate.Text = "" Or IsDBNull(m_StartDate.Text) Then
                MsgBox("Please enter start date", MsgBoxStyle.Information)
                Exit Sub
            End If
            If m_EndDate.Text = "" Or IsDBNull(m_EndDate.Text) Then
                MsgBox("Please enter end date", MsgBoxStyle.Information)
                Exit Sub
            End If

            blnDataFilterExists = True
            ' Jet/Access reads #...# date literals as month/day, so "MM-dd-yyyy" keeps the date
            ' right in any locale ("/" would become the machine's date separator). For example,
            ' 3 April becomes #04-03-yyyy#. BETWEEN includes both ends.
            strFilter = " WHERE DT BETWEEN #" & Format(CDate(m_StartDate.Text), "MM-dd-yyyy") & "# And #" & Format(CDate(m_EndDate.Text), "MM-dd-yyyy") & "#"

        End If
        If m_AssetNoTick.Checked = True Then
            If m_Assets.Text = "" Or IsDBNull(m_Assets.Text) Then
                MsgBox("Please select an asset", MsgBoxStyle.Information)
                Exit Sub
            End If
            If blnDataFilterExists Then
                ' Doubling single quotes keeps the value inside the SQL literal, so O'Brien
                ' becomes 'O''Brien'.
                strFilter = strFilter & " AND Asset ='" & Replace(m_Assets.Text, "'", "''") & "'"
            Else
                strFilter = " WHERE Asset ='" & Replace(m_Assets.Text, "'", "''") & "'"
                blnDataFilterExists = True
            End If

        End If

        If m_EmployeeNoTick.Checked = True Then
            If m_EmployeeNo.Text = "" Or IsDBNull(m_EmployeeNo.Text) Then
                MsgBox("Please select an employee", MsgBoxStyle.Information)
                Exit Sub
            End If
            If blnDataFilterExists Then
                strFilter = strFilter & " And ShiftLog.EmployeeNo ='" & Replace(m_EmployeeNo.Text, "'", "''") & "'"
            Else
                strFilter = " WHERE ShiftLog.EmployeeNo = '" & Replace(m_EmployeeNo.Text, "'", "''") & "'"
                blnDataFilterExists = True
            End If
        End If

        If m_StatusTick.Checked = True Then
            If m_Status.Text = "" Or IsDBNull(m_Status.Text) Then
                MsgBox("Please select a status", MsgBoxStyle.Information)
                Exit Sub
            End If
            If blnDataFilterExists Then
                strFilter = strFilter & " AND WorkStatus.WorkStatus ='" & Replace(m_Status.Text, "'", "''") & "'"
            Else
                ' Status is the last criterion, so nothing reads the flag afterwards.
                strFilter = " WHERE WorkStatus.WorkStatus ='" & Replace(m_Status.Text, "'", "''") & "'"
            End If

        End If

        ' strFilter is either empty or starts with a space and WHERE. The form then closes and
        ' disposes itself.
        myWorkLogEntry.PopulateWorkLogListFromSearchScreen(strFilter)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub PopulateEmployee()
        Dim strSQlCmd As String = "Select EmployeeNO, FirstName From Employees"
        PopulateComboBox(strSQlCmd, m_EmployeeNo)
        ' Indexes follow the SELECT order (0 EmployeeNO, 1 FirstName), so the widths can only be
        ' set after PopulateComboBox has bound the data.
        Me.m_EmployeeNo.DisplayLayout.Bands(0).Columns(0).MinWidth = 150
        Me.m_EmployeeNo.DisplayLayout.Bands(0).Columns(1).MinWidth = 300

    End Sub
    Private Sub PopulateWorkStatus()
        Dim strsqlCmd As String = "Select WorkStatusID, WorkStatus From workstatus"
        PopulateComboBox(strsqlCmd, m_Status)

        ' The combo shows the status name and keeps the ID as its value. The submit filter
        ' compares the displayed Text against WorkStatus.WorkStatus.
        m_Status.DisplayMember = "WorkStatus"
        m_Status.ValueMember = "WorkStatusID"
        m_Status.DisplayLayout.Bands(0).Columns("WorkStatusId").Hidden = True

    End Sub
    Private Sub PopulateAssets()
        Dim strSQLCmd As String = "Select AssetNumber,AssetDescription From assets"
        PopulateComboBox(strSQLCmd, m_Assets)
        Me.m_Assets.DisplayLayout.Bands(0).Columns(0).MinWidth = 150
        Me.m_Assets.DisplayLayout.Bands(0).Columns(1).MinWidth = 300
    End Sub
    ''' <summary>
    ''' Fill opens the connection if it is closed and restores its state afterwards. The combo is
    ''' then bound to the filled DataSet.
    ''' </summary>
    Private Sub PopulateComboBox(ByVal strCmd As String, ByVal TargetComboBox As Infragistics.Win.UltraWinGrid.UltraCombo)
        Dim myDataSet As New DataSet
        Dim myDataAdapter As New OleDb.OleDbDataAdapter(strCmd, WorkLogDB)
        myDataAdapter.Fill(myDataSet)
        TargetComboBox.DataSource = myDataSet


    End Sub

    Private Sub frmSearchCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateAssets()
        PopulateEmployee()
        PopulateWorkStatus()

        ' DateAdd clamps to the month's end, so 30 April becomes 28 or 29 February.
        Me.m_StartDate.Value = DateAdd(DateInterval.Month, -2, Today)
        Me.m_EndDate.Value = Today
    End Sub

    Private Sub m_DateRangeTick_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DateRangeTick.CheckedChanged

    End Sub
End Class

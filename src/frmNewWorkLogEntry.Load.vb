' Fills every lookup drop-down on the work log entry form, then switches the form between
' new-entry and update mode when it loads. Each Populate routine builds a SQL string and passes it
' with a target combo to PopulateComboBox, then sets column widths, hides ID columns or sets
' display and value members. The caption of btnSave is shared state: both Load and btnSave_Click
' read it, so it must already read "Update" before the form loads for edit mode to apply. The two
' search buttons open frmSearchList as a modal dialog, handing it the same WorkLogDB connection
' and a reference back to this form.
Imports System.Data.OleDb


Partial Public Class frmNewWorkLogEntry
    Inherits System.Windows.Forms.Form

    'TabPage 1

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim confirmClose As MsgBoxResult

        ' Only a Yes answer closes the form; No leaves it open with its entries intact.
        confirmClose = MsgBox("Are you sure you want to exit this screen?", MsgBoxStyle.YesNo)
        If confirmClose = MsgBoxResult.Yes Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub
    Private Sub btnWOSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWOSearch.Click
        ' searchType selects work orders here and assets in the handler below, and ShowDialog(Me)
        ' blocks until the search form closes.
        Dim SearchWorkOrder As New frmSearchList
        SearchWorkOrder.WorkLogDB = WorkLogDB
        SearchWorkOrder.formWorkLog = Me
        SearchWorkOrder.searchType = SearchCriteria.WorkOrder
        SearchWorkOrder.ShowDialog(Me)
    End Sub

    Private Sub btnAssetSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssetSearch.Click
        Dim SearchAsset As New frmSearchList
        SearchAsset.WorkLogDB = WorkLogDB
        SearchAsset.formWorkLog = Me
        SearchAsset.searchType = SearchCriteria.Asset
        SearchAsset.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Fill runs strCmd on WorkLogDB into a new DataSet whose first table becomes band 0 of the
    ''' combo, so the Columns(n) indexes used by callers follow the SELECT column order; an
    ''' exception from Fill reaches the caller and stops the rest of Load.
    ''' </summary>
    Private Sub PopulateComboBox(ByVal strCmd As String, ByVal TargetComboBox As Infragistics.Win.UltraWinGrid.UltraCombo)
        Dim da As OleDbDataAdapter
        Dim SqlDs As DataSet

        SqlDs = New DataSet
        da = New OleDbDataAdapter(strCmd, WorkLogDB)
        da.Fill(SqlDs)
        TargetComboBox.DataSource = SqlDs
    End Sub
    Private Sub PopulateEmployee()
        Dim strCmd As String
        strCmd = "Select EmployeeNO, FirstName From Employees"
        PopulateComboBox(strCmd, m_Employee)

        ' Column 0 is EmployeeNO and column 1 is FirstName, as in the query.
        m_Employee.DisplayLayout.Bands(0).Columns(0).MinWidth = 150
        m_Employee.DisplayLayout.Bands(0).Columns(1).MinWidth = 300

    End Sub
    Private Sub PopulateWorkStatus()
        Dim strCmd As String
        strCmd = "Select WorkStatusID, WorkStatus From workstatus"
        PopulateComboBox(strCmd, m_Status)

        m_Status.DisplayMember = "WorkStatus"
        m_Status.ValueMember = "WorkStatusID"

        m_Status.DisplayLayout.Bands(0).Columns(0).MinWidth = 150
        m_Status.DisplayLayout.Bands(0).Columns(1).MinWidth = 300
        ' The ID column is hidden, but as ValueMember it still supplies the value of the selected
        ' row.
        m_Status.DisplayLayout.Bands(0).Columns("WorkStatusId").Hidden = True
    End Sub
    Private Sub PopulateAssets()
        Dim strCmd As String
        strCmd = "Select AssetNumber,AssetDescription From assets"
        PopulateComboBox(strCmd, m_Assets)

        m_Assets.DisplayLayout.Bands(0).Columns(0).MinWidth = 150
        m_Assets.DisplayLayout.Bands(0).Columns(1).MinWidth = 300
    End Sub
    Private Sub PopulateLocation()
        Dim strCmd As String
        strCmd = "Select LocationNo, LocationDescription From location"
        PopulateComboBox(strCmd, m_Location)

        m_Location.DisplayLayout.Bands(0).Columns(0).MinWidth = 150
        m_Location.DisplayLayout.Bands(0).Columns(1).MinWidth = 300

    End Sub

    'TabPage 2 Populate Combo
    Private Sub PopulatePartNo()
        Dim strCmd As String
        ' Only rows with Status 'A' are listed, sorted by stock number; AvgPrice is column 2,
        ' hidden from view but still present in each row.
        strCmd = "SELECT StockCode.StockNo, StockCode.StockDescription, StockCode.AvgPrice " & _
        "FROM StockCode  WHERE (((StockCode.Status)='A'))" & _
        " ORDER BY StockCode.StockNo; "

        PopulateComboBox(strCmd, cboPartNo)


        cboPartNo.DisplayLayout.Bands(0).Columns(2).Hidden = True
        cboPartNo.DisplayLayout.Bands(0).Columns(0).MinWidth = 150
        cboPartNo.DisplayLayout.Bands(0).Columns(1).MinWidth = 300


    End Sub
    Private Sub PopulatePartDesc()
        Dim strCmd As String
        ' Same rows as the part number list, but with the description first and sorted by it, so
        ' the widths swap: 300 for the description, 150 for the number.
        strCmd = "SELECT StockCode.StockDescription, StockCode.StockNo, StockCode.AvgPrice " & _
                "FROM StockCode  WHERE (((StockCode.Status)='A'))" & _
                " ORDER BY StockCode.StockDescription; "

        PopulateComboBox(strCmd, cboPartDescription)

        cboPartDescription.DisplayLayout.Bands(0).Columns(2).Hidden = True

        cboPartDescription.DisplayLayout.Bands(0).Columns(0).MinWidth = 300
        cboPartDescription.DisplayLayout.Bands(0).Columns(1).MinWidth = 150

    End Sub
    'TabPage 3 Populate Combo
    Private Sub PopulateWorkTrade()
        Dim strCmd As String
        ' WorkTrade comes first, so it is column 0; the ID is hidden by name, not by index.
        strCmd = "Select WorkTrade,WorkTradeId FROM workTrade"
        PopulateComboBox(strCmd, cboWorkTrade)
        cboWorkTrade.ValueMember = "WorkTradeId"
        cboWorkTrade.DisplayMember = "WorkTrade"
        cboWorkTrade.DisplayLayout.Bands(0).Columns("WorkTradeId").Hidden = True
    End Sub
    Private Sub PopulateWorkType()
        Dim strCmd As String
        strCmd = "SELECT WorkTypeDescription,WorkTypeId FROM workType"
        PopulateComboBox(strCmd, cboWorkType)

        cboWorkType.ValueMember = "WorkTypeId"
        cboWorkType.DisplayMember = "WorkTypeDescription"
        cboWorkType.DisplayLayout.Bands(0).Columns("WorkTypeId").Hidden = True
    End Sub
    Private Sub PopulateDone()
        Dim SqlDs As DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        SqlDs = New DataSet
        ' No query is run; an in-memory table supplies three fixed choices, Yes, No and Cancel, in
        ' that order.
        dt = New DataTable
        dt.Columns.Add("LogStatus", Type.GetType("System.String"))

        SqlDs.Tables.Add(dt)
        dr = SqlDs.Tables(0).NewRow
        dr("LogStatus") = "Yes"
        SqlDs.Tables(0).Rows.Add(dr)

        dr = SqlDs.Tables(0).NewRow
        dr("LogStatus") = "No"
        SqlDs.Tables(0).Rows.Add(dr)

        dr = SqlDs.Tables(0).NewRow
        dr("LogStatus") = "Cancel"
        SqlDs.Tables(0).Rows.Add(dr)


        m_Done.DataSource = SqlDs

    End Sub
    Private Sub PopulateFailureCode()
        Dim strCmd As String
        strCmd = "SELECT FailureCauseCode,FailureCauseDescription FROM failurecause"

        PopulateComboBox(strCmd, m_FailureCode)
    End Sub

    Private Sub PopulateShift()
        Dim strCmd As String
        ' The alias renames the column to Shift in the combo.
        strCmd = "SELECT ShiftTypes as Shift FROM ShiftType"
        PopulateComboBox(strCmd, m_Shift)
    End Sub
    'TabPage 4
    Private Sub PopulateDirectIssue()


        Dim strCmd As String
        ' DISTINCT lists each stock description once, even if Direct holds it in several rows.
        strCmd = "SELECT DISTINCT [Direct].[StockDesc] FROM Direct" & _
            " ORDER BY [Direct].[StockDesc];"

        PopulateComboBox(strCmd, cboDirectIssue)
    End Sub

    Private Sub frmNewWorkLogEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' All combos are filled before the mode check below, so the update branch runs against
        ' populated lists.
        PopulateEmployee()
        PopulateWorkStatus()
        PopulateAssets()
        PopulateLocation()

        PopulateDone()
        PopulateFailureCode()
        PopulateShift()

        PopulateWorkTrade()
        PopulateWorkType()

        PopulatePartNo()
        PopulatePartDesc()
        PopulateDirectIssue()
        ' Tabs(1) and Tabs(2) are the second and third tabs, since indexes start at 0. In update
        ' mode the work order cannot be changed, and its work type is looked up only when a number
        ' is present.
        If btnSave.Text = "Update" Then
            If m_WorkorderNo.Text <> "" Then
                GetWorktypeFromWorkorder(m_WorkorderNo.Text)
            End If
            btnWOSearch.Enabled = False
            m_WorkorderNo.ReadOnly = True
            tbWorkLog.Tabs(1).Visible = True
            tbWorkLog.Tabs(2).Visible = True
            PopulateMaterialList()
            PopulateDirectList()

        Else
            ' A new entry hides those two tabs.
            tbWorkLog.Tabs(1).Visible = False
            tbWorkLog.Tabs(2).Visible = False

        End If


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The caption picks between saving a new entry and updating an existing one; any other
        ' caption does nothing.
        If btnSave.Text = "Save" Then
            SaveNewWorkLogEntry()
        ElseIf btnSave.Text = "Update" Then
            UpdateNewWorkLogEntry()
        End If

    End Sub
End Class

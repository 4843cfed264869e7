' Shows a pick list of either open work orders or assets in a grid and copies the chosen row into
' a work log entry form. The caller must set WorkLogDB, formWorkLog and searchType before the form
' loads. Load runs the query for searchType against the connection and binds the result. A
' double-clicked row then has its columns read back by their SQL aliases and written into
' formWorkLog's fields before the form closes.
Option Strict Off
Option Explicit On

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frmSearchList

    ''' <summary>
    ''' Open connection supplied by the caller; Load fills the grid through it.
    ''' </summary>
    Public WorkLogDB As OleDb.OleDbConnection
    ''' <summary>
    ''' Target form that receives the picked values. It must be set before any row is
    ''' double-clicked.
    ''' </summary>
    Public formWorkLog As frmNewWorkLogEntry
    ''' <summary>
    ''' Compared against SearchCriteria members in both Load and the double-click handler, so the
    ''' two always take matching branches.
    ''' </summary>
    Public searchType As Short

    'Search Types
    '------------
    '1 = Work Orders
    '2 = Assets
    '---------------------------------

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Closes without writing anything to formWorkLog.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    Private Sub frmSearchList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SqlStr As String = ""
        Dim ds As New DataSet
        Dim da As OleDb.OleDbDataAdapter

        ' With no Case Else, SqlStr stays empty when searchType matches neither case.
        Select Case searchType
            Case SearchCriteria.WorkOrder
                ' Only work orders whose joined WorkStatusID is outside 2 and 3 are kept. A work
                ' order with no matching WorkStatus row drops out too, because its joined ID is
                ' null and NOT IN is then not true. The raw WorkStatus column is selected
                ' alongside the aliased description so the double-click handler can copy the ID.
                SqlStr = "SELECT Workorders.WorkorderNo AS [Work Order #], WorkType.WorkTypeDescription AS [Work Type],Workorders.WorkStatus,WorkStatus.WorkStatus AS [Work Status], Workorders.AssetNo,Assets.AssetDescription,Workorders.ProblemDescription AS [Problem Description], Employees.FirstName AS Requester, Workorders.ActionTaken, workpriority.WorkPriority AS [Work Priority], Workorders.DateReceived AS [Received Date], Employees.WorkPhone AS [Office Phone], Employees.Housephone AS [House Phone], Employees.HandPhone AS [Mobile Phone], WorkTrade.WorkTrade AS WorkTrade, Workorders.LocationNo AS [Location No], location.LocationDescription AS [Location Description], Workorders.PMTarStartDate AS [PM Target Start Date], Workorders.EstDateStart, Workorders.ActDateEnd,Workorders.FailureCauseCode, failurecause.FailureCauseDescription,Workorders.DownTime FROM (((((((Workorders LEFT JOIN Employees ON Workorders.RequestorNo = Employees.EmployeeNO) LEFT JOIN WorkType ON Workorders.WorkType = WorkType.WorkTypeID) LEFT JOIN WorkStatus ON Workorders.WorkStatus = WorkStatus.WorkStatusID) LEFT JOIN WorkTrade ON Workorders.WOTrade = WorkTrade.WorkTradeID) LEFT JOIN location ON Workorders.LocationNo = location.LocationNo) LEFT JOIN workpriority ON Workorders.WorkPriority = workpriority.WorkPriorityID) LEFT JOIN failurecause ON Workorders.FailureCauseCode = failurecause.FailureCauseCode) Left Join Assets on Workorders.AssetNo = Assets.AssetNumber WHERE ((WorkStatus.WorkStatusID) Not In (2,3) AND (PMType <> '2' or PMTYpe = '' or PMTYPE IS NULL)) ORDER BY Workorders.WorkorderNo DESC;"
            Case SearchCriteria.Asset
                ' The column aliases here, such as [Asset #] and [Location No], are the names the
                ' double-click handler looks up. Renaming one breaks that lookup.
                SqlStr = "SELECT Assets.AssetNumber AS [Asset #], Assets.AssetDescription AS [Asset Description], AssetStatus.AssetStatusDesc AS [Asset Status], Assets.LocationNo AS [Location No], Location.LocationDescription AS [Location Description], department.DepartmentDescription AS [Dept Desc],assetcategories.AssetCategory AS [Asset Category], employees.FirstName AS [Auth Employee], Assets.ModelNumber AS [Model Number], Assets.Manufacturer, Assets.Warranty_ContractExpiry AS [Warranty Exp Date], suppliers.SupplierName AS [Supplier Name], Assets.DateAcquired, Assets.DataDisposed,Assets.SerialNumber FROM (((((Assets LEFT JOIN Location ON Assets.LocationNo = Location.LocationNo) LEFT JOIN AssetStatus ON Assets.Status = AssetStatus.AssetStatusID) LEFT JOIN assetcategories ON Assets.AssetCatCode = assetcategories.AssetCatCode) LEFT JOIN department ON Assets.DepartmentNo = department.DepartmentNo) LEFT JOIN employees ON Assets.EmployeeNo = employees.EmployeeNO) LEFT JOIN suppliers ON Assets.Contractor = suppliers.SupplierNo ORDER BY Assets.AssetNumber"
        End Select

        da = New OleDb.OleDbDataAdapter(SqlStr, WorkLogDB)
        da.Fill(ds)

        ' The grid binds to the DataSet's single filled table, which becomes band 0.
        lstSearchList.DataSource = ds

        Select Case searchType
            Case SearchCriteria.WorkOrder
                ' Hides the numeric status ID, leaving the [Work Status] description visible. The
                ' ID stays in the row so the double-click handler can read it.
                lstSearchList.DisplayLayout.Bands(0).Columns("WorkStatus").Hidden = True
        End Select
    End Sub

    ''' <summary>
    ''' Each cell is copied only when not DBNull, so a null leaves the matching field on formWorkLog
    ''' unchanged. With Option Strict Off, the Object cell values convert implicitly to the target
    ''' property types.
    ''' </summary>
    Private Sub lstSearchList_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles lstSearchList.DoubleClickRow
        Dim col As UltraGridColumn
        Select Case searchType
            Case SearchCriteria.WorkOrder
                col = Me.lstSearchList.DisplayLayout.Bands(0).Columns("Work Order #")
                If Not IsDBNull(e.Row.GetCellValue(col)) Then
                    formWorkLog.m_WorkorderNo.Text = e.Row.GetCellValue(col)
                    ' The work order number is also passed on so formWorkLog can derive its work
                    ' type from it.
                    formWorkLog.GetWorktypeFromWorkorder(e.Row.GetCellValue(col))
                End If

                col = Me.lstSearchList.DisplayLayout.Bands(0).Columns("Location No")
                If Not IsDBNull(e.Row.GetCellValue(col)) Then
                    formWorkLog.m_Location.Text = e.Row.GetCellValue(col)
                End If

                col = Me.lstSearchList.DisplayLayout.Bands(0).Columns("AssetNo")
                If Not IsDBNull(e.Row.GetCellValue(col)) Then
                    formWorkLog.m_Assets.Text = e.Row.GetCellValue(col)
                End If

                col = Me.lstSearchList.DisplayLayout.Bands(0).Columns("WorkStatus")
                If Not IsDBNull(e.Row.GetCellValue(col)) Then
                    ' The hidden status ID, not the visible description, goes into m_Status.Value.
                    formWorkLog.m_Status.Value = e.Row.GetCellValue(col)
                End If

                col = Me.lstSearchList.DisplayLayout.Bands(0).Columns("FailureCauseCode")
                If Not IsDBNull(e.Row.GetCellValue(col)) Then
                    formWorkLog.m_FailureCode.Value = e.Row.GetCellValue(col)
                End If

                col = Me.lstSearchList.DisplayLayout.Bands(0).Columns("Problem Description")
                If Not IsDBNull(e.Row.GetCellValue(col)) Then
                    formWorkLog.txtProbDesc.Text = e.Row.GetCellValue(col)
                End If

                ' Relabels a field on formWorkLog to "Comments" once a work order has been picked.
                formWorkLog.UltraLabel9.Text = "Comments"
            Case SearchCriteria.Asset
                ' For assets, only the asset number and location are copied.
                col = Me.lstSearchList.DisplayLayout.Bands(0).Columns("Asset #")
                If Not IsDBNull(e.Row.GetCellValue(col)) Then
                    formWorkLog.m_Assets.Text = e.Row.GetCellValue(col)
                End If

                col = Me.lstSearchList.DisplayLayout.Bands(0).Columns("Location No")
                If Not IsDBNull(e.Row.GetCellValue(col)) Then
                    formWorkLog.m_Location.Text = e.Row.GetCellValue(col)
                End If


        End Select

        ' The form closes and is disposed after any double-click, whether or not a value was
        ' copied.
        Me.Close()
        Me.Dispose()

    End Sub
End Class

Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.EventArgs
Imports System.Object
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmNewWorkLogEntry
    Inherits System.Windows.Forms.Form

    Private Sub UpdateClosedWorkorders()
        'This function will update closed workorders' actual maintenance
        Dim ActDateStart As Object = DBNull.Value, ActDateEnd As Object = DBNull.Value
        Dim cmdAddWo As OleDbCommand
        Dim strAddWO, strTemplate As String
        strTemplate = "SELECT Min(workorderlabor.StartDate) AS MinOfStartDate, Max(workorderlabor.EndDate) AS MaxOfEndDate " & _
            "FROM(workorderlabor) "
        strAddWO = strTemplate & "WHERE workorderlabor.WorkorderNo=?"

        Dim dtMaintDate As DataSet
        Dim adpMaintDate As OleDbDataAdapter
        dtMaintDate = New DataSet
        adpMaintDate = New OleDbDataAdapter(strAddWO, WorkLogDB)
        ' OleDb parameters are matched by position, so the "?" name has no effect. The value must
        ' be added in the same order as the placeholders.
        adpMaintDate.SelectCommand.Parameters.AddWithValue("?", Convert.ToString(m_WorkorderNo.Value))
        adpMaintDate.Fill(dtMaintDate)

        ' Min and Max return one row even when there is no labour. The dates are then null, and
        ' each variable keeps its null, which is what the UPDATE writes.
        If dtMaintDate.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(dtMaintDate.Tables(0).Rows(0).Item(0)) Then
                ActDateStart = dtMaintDate.Tables(0).Rows(0).Item(0)
            End If
            If Not IsDBNull(dtMaintDate.Tables(0).Rows(0).Item(1)) Then
                ActDateEnd = dtMaintDate.Tables(0).Rows(0).Item(1)
            End If
        End If

        dtMaintDate.Dispose()
        adpMaintDate.Dispose()
        dtMaintDate = Nothing
        adpMaintDate = Nothing

        ' CommandText is replaced with the UPDATE before execution, so the SELECT text given here
        ' is never run.
        cmdAddWo = New OleDbCommand(strAddWO, WorkLogDB)

        ' The dates are parameters, so the machine's culture does not change how they are read.
        strAddWO = "UPDATE Workorders SET ActDateStart =?,ActDateEnd=? WHERE WorkorderNo = ?"

        cmdAddWo.CommandText = strAddWO
        cmdAddWo.Parameters.AddWithValue("?", ActDateStart)
        cmdAddWo.Parameters.AddWithValue("?", ActDateEnd)
        cmdAddWo.Parameters.AddWithValue("?", m_WorkorderNo.Text)

        cmdAddWo.ExecuteNonQuery()
        cmdAddWo.Dispose()
        cmdAddWo = Nothing

        ' This runs only after the actual start and end dates have been written.
        Me.UpdateAllWorkLogsStatus(2)

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        'This procedure will populate part list by adding a new row
        Dim tblPartList As DataTable
        Dim dr As DataRow
        If cboPartNo.Text = System.String.Empty Or IsDBNull(cboPartNo.Text) = True Then
            MsgBox("Please enter part number", MsgBoxStyle.Information)
            Exit Sub
        End If
        If cboPartDescription.Text = System.String.Empty Or IsDBNull(cboPartDescription.Text) = True Then
            MsgBox("Please enter part description", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtPartQty.Text = System.String.Empty Or IsDBNull(txtPartQty.Text) = True Then
            MsgBox("Please enter part quantity", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Parts that allow a negative balance skip the check. Otherwise the quantity is compared
        ' with the stored balance, so a quantity equal to the balance is accepted.
        If CheckAllowNegative(cboPartNo.Text) = False Then
            'perform stock balance check
            If CDbl(txtPartQty.Text) > GetStockBalanceByPartNo(cboPartNo.Text) Then
                MsgBox("Quantity entered is more than stock balance at store.Please try again", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        ' The new row goes only into the grid's DataSet and is not inserted into the issue table
        ' here. IssueID is left null, which cmdDelete_Click relies on.
        tblPartList = dtPartList.Tables(0)
        dr = tblPartList.NewRow
        dr.Item("DateIssue") = Today
        dr.Item("StockNo") = cboPartNo.Text
        dr.Item("StockDescription") = cboPartDescription.Text
        dr.Item("Quantity") = txtPartQty.Text
        dr.Item("Avg Price") = txtAvgPrice.Text
        dr.Item("Total") = txtTtlPrice.Text
        tblPartList.Rows.Add(dr)
        dr = Nothing
        tblPartList = Nothing
        'clear part info
        cboPartNo.Text = System.String.Empty
        cboPartDescription.Text = System.String.Empty
        ' Setting the quantity to 0 raises txtPartQty_ValueChanged, which recomputes the total
        ' from the average price still in the box.
        txtPartQty.Text = 0
    End Sub

    Private Sub cboPartNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPartNo.ValueChanged
        'This procedure will change the part description value in a row
        'changed from itemselected to valuechanged because allow direct type in is not applicable in this event
        'if retain the itemselected, when user type in, valuehcanged event is triggered. However, it takes a 
        'period of time and user will see a text has been updated. while clicking out from the dropdown box
        'itemselected will trigger again and undo previous step
        Dim column As UltraGridColumn
        If cboPartNo.Text <> System.String.Empty Then
            ' Setting cboPartDescription.Text raises that combo's ValueChanged, which writes the
            ' part number back into this combo. The two handlers must keep producing the same pair
            ' of values.
            column = cboPartNo.DisplayLayout.Bands(0).Columns("StockDescription")
            ' Text typed so far that matches no row of the dropdown list has no row to read.
            If cboPartNo.SelectedRow Is Nothing Then Exit Sub
            cboPartDescription.Text = cboPartNo.SelectedRow.GetCellValue(column)
            column = cboPartNo.DisplayLayout.Bands(0).Columns("AvgPrice")
            If IsDBNull(cboPartNo.SelectedRow.GetCellValue(column)) = False Then
                ' The price is shown with thousands separators, for example 1234.5 becomes
                ' "1,234.50". CDbl below parses that text back with the current culture's
                ' separators, so quantity 3 gives "3,703.50".
                txtAvgPrice.Text = Format(cboPartNo.SelectedRow.GetCellValue(column), "#,##0.00")
            End If
            If txtPartQty.Text <> System.String.Empty And txtAvgPrice.Text <> System.String.Empty Then
                txtTtlPrice.Text = Format(CDbl(txtAvgPrice.Text) * CDbl(txtPartQty.Text), "#,##0.00")
            End If
        Else
            cboPartDescription.Text = ""
            ' The quantity is left as it is. Only the two price boxes are reset.
            txtAvgPrice.Text = "0.00"
            txtTtlPrice.Text = "0.00"
        End If

    End Sub

    Private Sub cboPartDescription_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPartDescription.ValueChanged
        'This procedure will change the part number value in a row
        'changed from itemselected to valuechanged because allow direct type in is not applicable in this event
        'if retain the itemselected, when user type in, valuehcanged event is triggered. However, it takes a 
        'period of time and user will see a text has been updated. while clicking out from the dropdown box
        'itemselected will trigger again and undo previous step
        Dim column As UltraGridColumn
        If cboPartDescription.Text <> System.String.Empty Then
            column = cboPartDescription.DisplayLayout.Bands(0).Columns("StockNo")
            If cboPartDescription.SelectedRow Is Nothing Then Exit Sub
            cboPartNo.Text = cboPartDescription.SelectedRow.GetCellValue(column)
            column = cboPartDescription.DisplayLayout.Bands(0).Columns("AvgPrice")
            If IsDBNull(cboPartDescription.SelectedRow.GetCellValue(column)) = False Then
                txtAvgPrice.Text = Format(cboPartDescription.SelectedRow.GetCellValue(column), "#,##0.00")
            End If
            If txtPartQty.Text <> System.String.Empty And txtAvgPrice.Text <> System.String.Empty Then
                txtTtlPrice.Text = Format(CDbl(txtAvgPrice.Text) * CDbl(txtPartQty.Text), "#,##0.00")
            End If
        Else
            cboPartNo.Text = ""
            txtAvgPrice.Text = "0.00"
            txtTtlPrice.Text = "0.00"
        End If
    End Sub

    Private Sub txtPartQty_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartQty.ValueChanged
        'This procedure will update the total price automatically if part quantity changes
        If Not IsNumeric(txtPartQty.Text) And Not (txtPartQty.Text = System.String.Empty) Then
            ' A non-numeric quantity is replaced with 1. Setting Text raises ValueChanged again,
            ' and that call passes the numeric test. An empty box is left as it is, and no total
            ' is computed for it.
            txtPartQty.Text = 1
        End If
        If txtPartQty.Text <> System.String.Empty And txtAvgPrice.Text <> System.String.Empty Then
            txtTtlPrice.Text = Format(CDbl(txtAvgPrice.Text) * CDbl(txtPartQty.Text), "#,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Clear removes the rows but keeps the tables, so Fill reloads into the same DataSet that the
    ''' grid binds to. The target DataSet must already exist. Parameter values are bound in the
    ''' order they are passed.
    ''' </summary>
    Private Sub PopulateDatasetBySqlCommand(ByRef dtTargetDataset As DataSet, ByVal sqlCmdString As String, ByVal ParamArray parameterValues() As Object)

        dtTargetDataset.Clear()
        Dim adpDataAdapter As OleDbDataAdapter
        adpDataAdapter = New OleDbDataAdapter(sqlCmdString, WorkLogDB)
        For Each parameterValue As Object In parameterValues
            adpDataAdapter.SelectCommand.Parameters.AddWithValue("?", parameterValue)
        Next
        adpDataAdapter.Fill(dtTargetDataset)
        adpDataAdapter.Dispose()
    End Sub

    Public Sub PopulateMaterialList()
        'This procedure will populate previously logged material on the current work log
        Dim strSqlCmd As String
        Dim column As UltraGridColumn

        ' The grid is unbound before the refill and bound again afterwards. The column captions,
        ' hidden IDs, formats and sums are then applied to the reloaded band.
        lstPartList.DataSource = Nothing

        strSqlCmd = "SELECT issue.IssueID,issue.DateIssue,issue.StockNo," & _
            "stockcode.StockDescription, format(issue.QtyIssue,'0.00') as [Quantity], " & _
            "format(issue.Price3,'0.00') as [Avg Price], format([qtyissue]*[price3],'0.00') AS Total FROM stockcode INNER JOIN issue ON stockcode.StockNo " & _
            "= issue.StockNo WHERE (((issue.WONo)=?));"

        PopulateDatasetBySqlCommand(dtPartList, strSqlCmd, m_WorkorderNo.Text)
        dtPartList.Tables(0).Columns("DateIssue").Caption = "Date"
        lstPartList.DataSource = dtPartList

        lstPartList.DisplayLayout.Bands(0).Columns("IssueID").Hidden = True
        lstPartList.DisplayLayout.Bands(0).Columns("Quantity").Format = "#,##0.00"
        lstPartList.DisplayLayout.Bands(0).Columns("Avg Price").Format = "#,##0.00"
        lstPartList.DisplayLayout.Bands(0).Columns("Total").Format = "#,##0.00"
        column = Me.lstPartList.DisplayLayout.Bands(0).Columns("Quantity")
        Me.lstPartList.DisplayLayout.Bands(0).Summaries.Add("TtlQuantity", Infragistics.Win.UltraWinGrid.SummaryType.Sum, column)
        column = Me.lstPartList.DisplayLayout.Bands(0).Columns("Total")
        Me.lstPartList.DisplayLayout.Bands(0).Summaries.Add("TtlPrice", Infragistics.Win.UltraWinGrid.SummaryType.Sum, column)

    End Sub

    ''' <summary>
    ''' Balance is receipts + returns + adjustments - issues. For example, received 50, returned 5,
    ''' adjusted -3 and issued 40 gives 12. Each sum comes from its own query. A part with no rows
    ''' in a table counts 0 for that table, and a Nothing part number is sent as "".
    ''' </summary>
    Private Function GetStockBalanceByPartNo(ByVal PartNo As String) As Double
        Dim strTemplate_receive, strTemplate_issue, strTemplate_return, strTemplate_adj, strSql As String
        Dim dtStockBalance As DataSet
        Dim adpStockBalance As OleDbDataAdapter
        Dim dblIssueBal, dblReceiveBal, dblReturnBal, dblAdjBal As Double

        ' Receive is filtered on its stockcode column, while the other three tables are filtered
        ' on StockNo.
        strTemplate_receive = "SELECT Receive.Stockcode, Sum(Receive.QtyRec) AS Totalrec " & _
            "FROM (Receive) WHERE stockcode="

        strSql = strTemplate_receive & "? " & "GROUP BY Receive.Stockcode; "

        dtStockBalance = New DataSet
        adpStockBalance = New OleDbDataAdapter(strSql, WorkLogDB)
        adpStockBalance.SelectCommand.Parameters.AddWithValue("?", If(PartNo, ""))
        adpStockBalance.Fill(dtStockBalance)

        If dtStockBalance.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(dtStockBalance.Tables(0).Rows(0).Item("Totalrec")) Then
                dblReceiveBal = dtStockBalance.Tables(0).Rows(0).Item("Totalrec")
            Else
                dblReceiveBal = 0
            End If
        Else
            dblReceiveBal = 0
        End If

        adpStockBalance.Dispose()
        dtStockBalance.Dispose()

        'The following codes are for issue part qty
        strTemplate_issue = "SELECT Issue.StockNo, Sum(Issue.QtyIssue) AS Totalissue " & _
        "FROM Issue WHERE StockNo ="

        ' Only issues already stored in the Issue table are subtracted. Rows added to the grid by
        ' cmdAdd_Click are not counted until they are saved.
        strSql = strTemplate_issue & "?  GROUP BY Issue.StockNo"
        adpStockBalance = New OleDbDataAdapter(strSql, WorkLogDB)
        adpStockBalance.SelectCommand.Parameters.AddWithValue("?", If(PartNo, ""))
        dtStockBalance = New DataSet
        adpStockBalance.Fill(dtStockBalance)

        If dtStockBalance.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(dtStockBalance.Tables(0).Rows(0).Item("Totalissue")) Then
                dblIssueBal = dtStockBalance.Tables(0).Rows(0).Item("Totalissue")
            Else
                dblIssueBal = 0
            End If
        Else
            dblIssueBal = 0
        End If

        adpStockBalance.Dispose()
        dtStockBalance.Dispose()
        'The following codes are for return part qty
        strTemplate_return = "SELECT Return.stockno, Sum(Return.Qty) AS Totalret FROM Return" & _
            " WHERE StockNo="
        strSql = strTemplate_return & "? GROUP BY Return.stockno"

        adpStockBalance = New OleDbDataAdapter(strSql, WorkLogDB)
        adpStockBalance.SelectCommand.Parameters.AddWithValue("?", If(PartNo, ""))
        dtStockBalance = New DataSet
        adpStockBalance.Fill(dtStockBalance)

        If dtStockBalance.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(dtStockBalance.Tables(0).Rows(0).Item("Totalret")) Then
                dblReturnBal = dtStockBalance.Tables(0).Rows(0).Item("Totalret")
            Else
                dblReturnBal = 0
            End If
        Else
            dblReturnBal = 0
        End If

        adpStockBalance.Dispose()
        dtStockBalance.Dispose()

        'The following codes are for adjustment part qty
        strTemplate_adj = "SELECT Adjustment.StockNo, Sum(Adjustment.QtyAdj) AS Totaladj" & _
            " FROM Adjustment WHERE StockNo="

        strSql = strTemplate_adj & "? GROUP BY Adjustment.StockNo"

        adpStockBalance = New OleDbDataAdapter(strSql, WorkLogDB)
        adpStockBalance.SelectCommand.Parameters.AddWithValue("?", If(PartNo, ""))
        dtStockBalance = New DataSet
        adpStockBalance.Fill(dtStockBalance)

        If dtStockBalance.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(dtStockBalance.Tables(0).Rows(0).Item("Totaladj")) Then
                dblAdjBal = dtStockBalance.Tables(0).Rows(0).Item("Totaladj")
            Else
                dblAdjBal = 0
            End If
        Else
            dblAdjBal = 0
        End If

        adpStockBalance.Dispose()
        dtStockBalance.Dispose()

        GetStockBalanceByPartNo = dblReceiveBal + dblReturnBal + dblAdjBal - dblIssueBal

    End Function

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        'This procedure will delete the selected record on grid
        Dim cmdDel As OleDbCommand
        Dim strDel As String
        Dim SelectedRow As UltraGridRow
        Dim i As Short

        strDel = ""
        If lstPartList.Selected.Rows.Count = 0 Then
            Exit Sub
        End If
        ' A null IssueID marks a row that cmdAdd_Click put only into the in-memory list and never
        ' saved, so each such selected row is removed from the grid without any database call.
        For i = lstPartList.Selected.Rows.Count - 1 To 0 Step -1
            SelectedRow = lstPartList.Selected.Rows.Item(i)
            If IsDBNull(SelectedRow.Cells(0).Value) = True Then
                SelectedRow.Delete()
            End If
        Next
        If lstPartList.Selected.Rows.Count > 0 Then
            If MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                For i = lstPartList.Selected.Rows.Count - 1 To 0 Step -1
                    SelectedRow = lstPartList.Selected.Rows.Item(i)
                    cmdDel = New OleDbCommand(strDel, WorkLogDB)
                    ' The command is created with empty text. This DELETE is set as CommandText
                    ' before it runs, and it runs once for each selected row.
                    strDel = "DELETE FROM issue where IssueId = ?"
                    cmdDel.CommandText = strDel
                    ' Cells(0) holds IssueID only because IssueID is the first column selected in
                    ' PopulateMaterialList. Reordering that SELECT would send a different value to
                    ' this DELETE.
                    cmdDel.Parameters.AddWithValue("?", SelectedRow.Cells(0).Value)
                    cmdDel.ExecuteNonQuery()
                    cmdDel.Dispose()
                    ' The row leaves the grid too, and the unsaved rows stay in it.
                    SelectedRow.Delete()
                Next
            End If
        End If
    End Sub

#Region "Direct Issue"
    Private Sub cmdDIAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDIAdd.Click
        'This procedure will add direct issue (such as services and miscellaneous) to a workorder
        Dim strInsertTemp, strInsertCmd As String
        Dim cmdInsert As OleDbCommand


        'validation first
        If cboDirectIssue.Text = Nothing Or IsDBNull(cboDirectIssue.Text) Then
            MsgBox("Please enter service or part description", MsgBoxStyle.Information)
            Exit Sub
        ElseIf txtDiQty.Text = Nothing Then
            MsgBox("Please enter direct issue quantity", MsgBoxStyle.Information)
            Exit Sub
        ElseIf txtDiUnitPrice.Text = Nothing Then
            MsgBox("Please enter unit price", MsgBoxStyle.Information)
            Exit Sub
        End If

        'add direct issue to [direct] table
        strInsertCmd = ""
        ' Unlike parts, a direct issue is inserted into the Direct table at once.
        cmdInsert = New OleDbCommand(strInsertCmd, WorkLogDB)
        strInsertTemp = "INSERT INTO Direct(WoNo,[Date],StockDesc,PRNO,Price,Qty) Values ("

        strInsertCmd = strInsertTemp & "?,?,?,?,?,?)"

        cmdInsert.CommandText = strInsertCmd
        cmdInsert.Parameters.AddWithValue("?", m_WorkorderNo.Text)
        ' The date and the numbers are passed as text, and the provider converts them to the
        ' column types. The value order must match WoNo, Date, StockDesc, PRNO, Price, Qty.
        cmdInsert.Parameters.AddWithValue("?", CStr(Today))
        cmdInsert.Parameters.AddWithValue("?", cboDirectIssue.Text)
        cmdInsert.Parameters.AddWithValue("?", txtDiPoNo.Text)
        cmdInsert.Parameters.AddWithValue("?", txtDiUnitPrice.Text)
        cmdInsert.Parameters.AddWithValue("?", txtDiQty.Text)
        cmdInsert.ExecuteNonQuery()
        cmdInsert.Dispose()

        'update the template
        PopulateDirectIssue()
        PopulateDirectList()
        'update controls
        cboDirectIssue.Text = ""
        txtDiPoNo.Text = ""
        ' Setting these to 0 raises their ValueChanged handlers, which bring the displayed total
        ' back to 0.00.
        txtDiQty.Text = 0
        txtDiUnitPrice.Text = 0
    End Sub

    Private Sub txtDiQty_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiQty.ValueChanged
        ' This follows the same rule as the part quantity: non-numeric text becomes 1, and an
        ' empty box skips the total.
        If Not IsNumeric(txtDiQty.Text) And txtDiQty.Text <> Nothing Then
            txtDiQty.Text = 1
        End If
        If txtDiQty.Text <> Nothing And txtDiUnitPrice.Text <> Nothing Then
            txtDITtlPrice.Text = Format(CDbl(txtDiUnitPrice.Text) * CDbl(txtDiQty.Text), "#,##0.00")
        End If
    End Sub

    Private Sub txtDiUnitPrice_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiUnitPrice.ValueChanged
        If Not IsNumeric(txtDiUnitPrice.Text) And txtDiUnitPrice.Text <> Nothing Then
            txtDiUnitPrice.Text = 1
        End If
        If txtDiQty.Text <> Nothing And txtDiUnitPrice.Text <> Nothing Then
            txtDITtlPrice.Text = Format(CDbl(txtDiUnitPrice.Text) * CDbl(txtDiQty.Text), "#,##0.00")
        End If
    End Sub

    Public Sub PopulateDirectList()
        ' This procedure will populate already logged direct issues
        Dim strSql As String
        Dim column As UltraGridColumn

        lstDirectList.DataSource = Nothing
        strSql = "SELECT Direct.DirectID,Direct.Date, Direct.StockDesc, Direct.PRNo as [PO No], Direct.Qty as " & _
            "[Quantity], Direct.Price as [Unit Price], direct.[qty]*direct.[price] AS [Total Price] FROM Direct WHERE (((Direct.WONo)=" & _
            "?));"

        PopulateDatasetBySqlCommand(dtDirectIssue, strSql, m_WorkorderNo.Text)
        dtDirectIssue.Tables(0).Columns("StockDesc").Caption = "Service / Part Description"
        lstDirectList.DataSource = dtDirectIssue

        lstDirectList.DisplayLayout.Bands(0).Columns("DirectID").Hidden = True
        lstDirectList.DisplayLayout.Bands(0).Columns("Quantity").Format = "#,##0.00"
        lstDirectList.DisplayLayout.Bands(0).Columns("Unit Price").Format = "#,##0.00"
        lstDirectList.DisplayLayout.Bands(0).Columns("Total Price").Format = "#,##0.00"
        column = Me.lstDirectList.DisplayLayout.Bands(0).Columns("Quantity")
        Me.lstDirectList.DisplayLayout.Bands(0).Summaries.Add("TtlQuantity", Infragistics.Win.UltraWinGrid.SummaryType.Sum, column)
        column = Me.lstDirectList.DisplayLayout.Bands(0).Columns("Total Price")
        Me.lstDirectList.DisplayLayout.Bands(0).Summaries.Add("TtlPrice", Infragistics.Win.UltraWinGrid.SummaryType.Sum, column)
    End Sub

    Private Sub cmdDeleteDi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteDi.Click
        'This procedure will delete the selected direct issue and then update the grid
        Dim i As Short
        Dim cmdDel As OleDbCommand
        Dim strDel As String
        Dim SelectedRow As UltraGridRow

        strDel = ""
        If lstDirectList.Selected.Rows.Count > 0 Then
            If MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                For i = 0 To lstDirectList.Selected.Rows.Count - 1
                    SelectedRow = lstDirectList.Selected.Rows.Item(i)
                    cmdDel = New OleDbCommand(strDel, WorkLogDB)
                    strDel = "DELETE FROM Direct where Direct.DirectID = ?"
                    cmdDel.CommandText = strDel
                    ' Cells(0) is DirectID only because DirectID is the first column selected in
                    ' PopulateDirectList. Keep that column order.
                    cmdDel.Parameters.AddWithValue("?", SelectedRow.Cells(0).Value)
                    cmdDel.ExecuteNonQuery()
                    cmdDel.Dispose()
                Next
                'now lstDirectList will be updated and reflect the deleted row
                Me.PopulateDirectList()
                Me.PopulateDirectIssue()

            End If
        End If
    End Sub
#End Region

End Class

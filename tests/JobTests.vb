Imports System.Reflection
Imports NPOI.HSSF.UserModel
Imports WorkLog

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One short test for each thing a user does, driving the forms as the program does, on a
''' database file made for the test.
''' </summary>
Public Class JobTests
    Inherits FormsTest

    <Fact>
    Public Sub StartShowsTheLoginAndAsksForADatabaseWhenTheSavedOneIsMissing()
        ' My.MyApplication is built directly so the startup form can be checked without running
        ' the message loop. OnCreateMainForm and the MainForm property are both non-public members
        ' of WindowsFormsApplicationBase, so they are reached through reflection.
        Dim app As New Global.WorkLog.My.MyApplication
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        ' The form the application would start with must be the login form, not the work log list.
        Assert.IsType(Of frmLogin)(GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app))

        ' The saved connection path is pointed at a file that does not exist, so showing the login
        ' falls through to the database-path dialog. The handler records that dialog and cancels
        ' it.
        Global.WorkLog.My.MySettings.Default.ConnectionPath = Path & ".missing"
        Dim dialog As Form = Nothing
        ' Ui.Run performs the action and returns the message texts shown during it. Its second
        ' argument is handed each form that opens meanwhile.
        Dim messages = Ui.Run(Sub() Call New frmLogin().Show(),
                              Sub(f)
                                  dialog = f
                                  DirectCast(f, frmAddDBPath).btnCancel.PerformClick()
                              End Sub)
        Assert.IsType(Of frmAddDBPath)(dialog)
        ' Cancelling produces exactly two messages in this order: the notice that no valid path
        ' was found, then the shutdown notice.
        Assert.Equal(2, messages.Count)
        Assert.Contains("unable to find a valid database path", messages(0))
        Assert.Equal("Database Path Not Valid. System will now Shutdown.", messages(1))
    End Sub

    <Fact>
    Public Sub ChoosingADatabaseAsksToAddTheLogTablesAndStoresItsPath()
        ' A fresh database from TestDb.Create brings up the prompt about creating the log tables.
        ' The trailing "Yes" answers it. RuleTests uses the same kind of file under the name
        ' withoutLog.
        Dim chosen As String = TestDb.Create()
        Dim login As New frmLogin
        login.Show()
        Dim messages = Ui.Run(Sub() login.cmdChangeConnection.PerformClick(),
                              Sub(f)
                                  Dim dialog = DirectCast(f, frmAddDBPath)
                                  ' The path is written straight into the dialog's field and
                                  ' label, and IsDatabaseUpdated is set, instead of going through
                                  ' a file picker.
                                  dialog.WorkLogDataPath = chosen
                                  dialog.lblUserPassPath.Text = chosen
                                  dialog.IsDatabaseUpdated = True
                                  dialog.btnSave.PerformClick()
                              End Sub, "Yes")
        Assert.Equal(2, messages.Count)
        Assert.StartsWith("The system will create additional tables", messages(0))
        Assert.Equal("Please re-login again to access the system", messages(1))
        ' The chosen path must reach three places: the login form's field, My.Settings, and the
        ' value that VB's GetSetting reads under the WorkLog / Database section.
        Assert.Equal(chosen, login.WorkLogDataPath)
        Assert.Equal(chosen, Global.WorkLog.My.MySettings.Default.ConnectionPath)
        Assert.Equal(chosen, GetSetting("WorkLog", "Database", "WorkLogPath"))
    End Sub

    <Fact>
    Public Sub LoginOpensTheWorkLogAndClosingItShowsTheLoginCleared()
        Dim list As frmWorkLogEntry = Nothing
        ' Logging in must raise no message at all. LoggedIn hands back the list form it reached.
        Assert.Empty(Ui.Run(Sub() list = LoggedIn()))
        Assert.True(list.Visible)
        Assert.False(list.myLoginForm.Visible)
        ' Closing the list is what brings the login back. Both credential boxes must then be
        ' empty, so the next user starts blank.
        list.Close()
        Assert.True(list.myLoginForm.Visible)
        Assert.Equal("", list.myLoginForm.txtLogin.Text)
        Assert.Equal("", list.myLoginForm.txtPassword.Text)
    End Sub

    <Fact>
    Public Sub TheListMakesTheLogTablesAndListsTheWorkDateWithTotals()
        Dim list As frmWorkLogEntry = LoggedIn()
        ' Right after login the shift table already holds the single default shift "A".
        Assert.Equal("A", TestDb.Value(Path, "SELECT ShiftTypes FROM ShiftType"))
        AddLog("E1", 2.5, 1)
        AddLog("E2", 1.5, 0.5)
        ' Moving the first log to an earlier day splits the data: that day shows one row, while
        ' today keeps the second and third logs. Today's totals are 1.5 + 1 = 2.50 hours and 0.5 +
        ' 0.25 = 0.75, and the label under the grid must show both.
        TestDb.Rows(Path, "UPDATE ShiftLog SET DT = '2026-01-02 00:00:00' WHERE ID = 1")
        AddLog("E1", 1, 0.25)

        ' Changing the date picker alone refills the grid; no button is pressed.
        list.m_WorkDateTime.Value = New Date(2026, 1, 2)
        Assert.Equal(1, Shown(list.lstWorkLog).Rows.Count)
        list.m_WorkDateTime.Value = Date.Today
        Dim rows As DataTable = Shown(list.lstWorkLog)
        ' Today's rows come in the order Ali, then Siti, and the first row carries the asset
        ' description Pump.
        Assert.Equal({"Ali", "Siti"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("FirstName"))).ToArray())
        Assert.Equal("Pump", rows.Rows(0)("AssetDescription"))
        ' The totals are read from the one Label placed inside the grid control.
        Dim totals As String = list.lstWorkLog.Controls.OfType(Of Label)().Single().Text
        Assert.Contains("2.50", totals)
        Assert.Contains("0.75", totals)
    End Sub

    <Fact>
    Public Sub NewEntryNumbersANewOrderAndWritesItsLabourAndLogRows()
        Dim list As frmWorkLogEntry = LoggedIn()
        ' cmdNewWo gives the entry a fresh order number. With the test data that number is
        ' 0000000042, zero-padded to ten digits; RuleTests shows an empty workorders table
        ' starting at 0000000001.
        Dim messages = NewEntry(list, Sub(entry)
                                          entry.m_Shift.Text = "A"
                                          entry.m_Employee.Value = "E1"
                                          entry.cmdNewWo.PerformClick()
                                          entry.m_Assets.Value = "A2"
                                          entry.cboWorkTrade.Value = 2
                                          entry.m_Done.Value = "No"
                                          entry.m_Hours.Text = "2"
                                          entry.txtProbDesc.Text = "Noise"
                                          entry.m_Comments.Text = "Greased"
                                          entry.btnSave.PerformClick()
                                      End Sub)
        Assert.Equal({"Work Log Created"}, messages)
        Dim order As DataRow = TestDb.Rows(Path, "SELECT * FROM workorders WHERE WorkorderNo = '0000000042'").Rows(0)
        ' The location L2 is never typed; it follows from asset A2. ActionTaken stores the comment
        ' after a line break, so "Greased" is saved as CR LF followed by the text.
        Assert.Equal({"A2", "L2", "Noise", vbCrLf & "Greased"}, {order("AssetNo"), order("LocationNo"), order("ProblemDescription"), order("ActionTaken")})
        ' These values are stored as integers: status 1 with Done set to No, work type 3 for a new
        ' order, and the trade value 2 chosen above.
        Assert.Equal({1L, 3L, 2L}, {order("WorkStatus"), order("WorkType"), order("WOTrade")})
        Dim labour As DataRow = TestDb.Rows(Path, "SELECT * FROM WorkorderLabor").Rows(0)
        ' Labour cost is hours times the hourly rate: 2 × 25.0 = 50.0.
        Assert.Equal({25.0, 50.0}, {CDbl(labour("HourlySalary")), CDbl(labour("TotCost"))})
        Dim log As DataRow = TestDb.Rows(Path, "SELECT * FROM ShiftLog").Rows(0)
        Assert.Equal({"0000000042", "E1", "A"}, {log("WorkOrderNo"), log("EmployeeNo"), log("Shift")})
        ' The log row points at the labour row through LaborCode, which ties the two inserts
        ' together.
        Assert.Equal(labour("WorkorderLaborID"), log("LaborCode"))
        ' After the save the list is refreshed and shows the new log.
        Assert.Equal(1, Shown(list.lstWorkLog).Rows.Count)
    End Sub

    <Fact>
    Public Sub EditingAnEntryFillsItsFieldsAndUpdatesTheLogAndLabour()
        ' ListWithALog supplies a list with one log already on order 0000000041. Opening that log
        ' for edit must copy its data into the entry.
        Dim list As frmWorkLogEntry = ListWithALog()
        Dim messages = Edit(list, Sub(entry)
                                      ' In edit mode the save button reads Update. The asset box
                                      ' shows the asset's description, and the employee name sits
                                      ' next to the employee number.
                                      Assert.Equal("Update", entry.btnSave.Text)
                                      Assert.Equal({"0000000041", "E1", "Pump", "Ali", "Leak"}, {entry.m_WorkorderNo.Text, entry.m_Employee.Text, entry.txtAssetNo.Text, entry.txtEmployeeName.Text, entry.txtProbDesc.Text})
                                      Assert.Equal(1, entry.m_Status.Value)
                                      Assert.Equal("Breakdown", entry.cboWorkType.Text)
                                      ' Setting the hours to 3 recomputes labour at the same rate:
                                      ' 3 × 25.0 = 75.0. TotHour follows the log's hours.
                                      entry.m_Hours.Text = "3"
                                      entry.m_Comments.Text = "Replaced seal"
                                      entry.btnSave.PerformClick()
                                  End Sub)
        Assert.Equal({"Work Log Updated"}, messages)
        Dim log As DataRow = TestDb.Rows(Path, "SELECT * FROM ShiftLog").Rows(0)
        Assert.Equal({3.0, "Replaced seal"}, {log("Hours"), log("Comments")})
        Dim labour As DataRow = TestDb.Rows(Path, "SELECT * FROM WorkorderLabor").Rows(0)
        Assert.Equal({3.0, 25.0, 75.0}, {CDbl(labour("TotHour")), CDbl(labour("HourlySalary")), CDbl(labour("TotCost"))})
    End Sub

    <Fact>
    Public Sub MaterialsArePickedCheckedAddedSavedAndDeleted()
        Dim list As frmWorkLogEntry = ListWithALog()
        Dim messages = Edit(list, Sub(entry)
                                      ' The materials tab is visible when a saved log is edited.
                                      Assert.True(entry.tbWorkLog.Tabs(1).Visible)
                                      entry.tbWorkLog.SelectedTab = entry.tbWorkLog.Tabs(1).TabPage
                                      ' Picking part S1 fills its description and its average
                                      ' price of 12.50. A quantity of 2 then gives a line total of
                                      ' 2 × 12.50 = 25.00 before anything is added.
                                      entry.cboPartNo.Text = "S1"
                                      Assert.Equal({"Bearing", "12.50"}, {entry.cboPartDescription.Text, entry.txtAvgPrice.Text})
                                      entry.txtPartQty.Text = "2"
                                      Assert.Equal("25.00", entry.txtTtlPrice.Text)
                                      entry.cmdAdd.PerformClick()
                                      ' The grid now holds the log's existing issue plus the new
                                      ' line.
                                      Assert.Equal(2, Shown(entry.lstPartList).Rows.Count)
                                      ' Saving writes the new line as IssueID 2 with a quantity of
                                      ' 2, and the "OK" answer closes the save notice.
                                      entry.btnSave.PerformClick()
                                      Assert.Equal(2.0, CDbl(TestDb.Value(Path, "SELECT QtyIssue FROM Issue WHERE IssueID = 2")))
                                      ' Deleting row 0 after the save removes the earlier issue,
                                      ' confirmed by "Yes", so only IssueID 2 remains.
                                      GridMouse.SelectRow(entry.lstPartList, 0)
                                      entry.cmdDelete.PerformClick()
                                  End Sub, "OK", "Yes")
        Assert.Equal({"Work Log Updated", "Are you sure you want to delete this record?"}, messages)
        Assert.Equal({2L}, Column("SELECT IssueID FROM Issue"))
    End Sub

    <Fact>
    Public Sub DirectIssuesAreAddedAtOnceListedWithTotalsAndDeleted()
        Dim list As frmWorkLogEntry = ListWithALog()
        ' The seeded direct issues are removed first, so the grid and the count below start from
        ' zero.
        TestDb.Rows(Path, "DELETE FROM Direct")
        Dim messages = Edit(list, Sub(entry)
                                      entry.tbWorkLog.SelectedTab = entry.tbWorkLog.Tabs(2).TabPage
                                      entry.cboDirectIssue.Text = "Painting"
                                      entry.txtDiPoNo.Text = "PO9"
                                      entry.txtDiQty.Text = "2"
                                      entry.txtDiUnitPrice.Text = "3"
                                      ' Unlike a material, a direct issue is written to the
                                      ' database on Add, before any save; the PO number is already
                                      ' in the Direct table. The grid shows 2 × 3 = 6.00, and the
                                      ' label inside the grid shows the same total.
                                      entry.cmdDIAdd.PerformClick()
                                      Assert.Equal("6.00", GridMouse.View(entry.lstDirectList).Rows(0).Cells("Total Price").FormattedValue)
                                      Assert.Contains("Total Price = 6.00", entry.lstDirectList.Controls.OfType(Of Label)().Single().Text)
                                      Assert.Equal("PO9", TestDb.Value(Path, "SELECT PRNo FROM Direct WHERE StockDesc = 'Painting'"))
                                      GridMouse.SelectRow(entry.lstDirectList, 0)
                                      ' After the "Yes" confirmation the delete removes the row
                                      ' from both the grid and the table, still without a save.
                                      entry.cmdDeleteDi.PerformClick()
                                      Assert.Equal(0, Shown(entry.lstDirectList).Rows.Count)
                                  End Sub, "Yes")
        Assert.Equal({"Are you sure you want to delete this record?"}, messages)
        Assert.Equal(0L, TestDb.Value(Path, "SELECT Count(*) FROM Direct"))
    End Sub

    <Fact>
    Public Sub LookUpListsCopyTheDoubleClickedOrderOrAssetIntoTheEntry()
        Dim list As frmWorkLogEntry = LoggedIn()
        Dim entry As frmNewWorkLogEntry = Nothing
        ' The handler runs for each form that opens: first the entry, then each search list the
        ' entry opens from inside the handler. The first look-up is for orders, made while the
        ' order number is still empty, and it picks row 0. The second is for assets and picks row
        ' 1.
        Ui.Run(Sub() list.btnNewEntry.PerformClick(),
               Sub(f)
                   If TypeOf f Is frmSearchList Then
                       GridMouse.DoubleClickRow(DirectCast(f, frmSearchList).lstSearchList, If(entry.m_WorkorderNo.Text = "", 0, 1))
                   ElseIf TypeOf f Is frmNewWorkLogEntry Then
                       entry = DirectCast(f, frmNewWorkLogEntry)
                       entry.btnWOSearch.PerformClick()
                       ' Double-clicking order row 0 copies the order's number, asset, location,
                       ' problem and failure code, and sets status 1.
                       Assert.Equal({"0000000041", "A1", "L1", "Leak", "FC1"}, {entry.m_WorkorderNo.Text, entry.m_Assets.Text, entry.m_Location.Text, entry.txtProbDesc.Text, entry.m_FailureCode.Text})
                       Assert.Equal(1, entry.m_Status.Value)
                       entry.btnAssetSearch.PerformClick()
                       ' The asset look-up replaces the asset and brings that asset's location
                       ' with it.
                       Assert.Equal({"A2", "L2"}, {entry.m_Assets.Text, entry.m_Location.Text})
                       entry.Close()
                   End If
               End Sub)
        ' This check proves the entry form opened and the assertions inside the handler ran.
        Assert.NotNull(entry)
    End Sub

    <Fact>
    Public Sub EntryHelpersWorkOutHoursMergeTimesCheckNumbersAndFillDescriptions()
        Dim list As frmWorkLogEntry = LoggedIn()
        Dim messages = NewEntry(list, Sub(entry)
                                          ' Typing only a time into the end box and then leaving
                                          ' it merges that time with today's date, not with the
                                          ' start date.
                                          entry.m_DateStart.Value = New Date(2026, 3, 4, 8, 0, 0)
                                          entry.txtEndTime.Focus()
                                          entry.txtEndTime.Text = "10:20"
                                          entry.m_Hours.Focus()
                                          Assert.Equal(New Date(Now.Year, Now.Month, Now.Day, 10, 20, 0), entry.m_DateEnd.Value)
                                          ' With a full end date set, 08:00 to 10:20 is 140
                                          ' minutes, and 140 / 60 = 2.333 is shown as 2.33.
                                          entry.m_DateEnd.Value = New Date(2026, 3, 4, 10, 20, 0)
                                          entry.cmdCalculateManHours.PerformClick()
                                          Assert.Equal("2.33", entry.m_Hours.Text)
                                          ' A non-numeric hours value is refused with a message,
                                          ' and the last valid value, 2.33, is put back.
                                          entry.m_Hours.Text = "2.33x"
                                          Assert.Equal("2.33", entry.m_Hours.Text)
                                          ' Setting asset A2 fills its description Compressor, its
                                          ' location L2 and the location description Workshop.
                                          entry.m_Assets.Value = "A2"
                                          Assert.Equal({"Compressor", "L2", "Workshop"}, {entry.txtAssetNo.Text, entry.m_Location.Text, entry.txtLocationDesc.Text})
                                          ' The employee name is looked up when focus leaves the
                                          ' employee box.
                                          entry.m_Employee.Focus()
                                          entry.m_Employee.Value = "E2"
                                          entry.m_Hours.Focus()
                                          Assert.Equal("Siti", entry.txtEmployeeName.Text)
                                          entry.Close()
                                      End Sub)
        ' Only the hours refusal produces a message; the look-ups and the time merge are silent.
        Assert.Equal({"Invalid Number of hours entered"}, messages)
    End Sub

    <Fact>
    Public Sub SearchFiltersTheListByTheTickedCriteria()
        Dim list As frmWorkLogEntry = LoggedIn()
        AddLog("E1", 2, 0)
        AddLog("E2", 1, 0)
        ' PopulateWorkLogList is called so the two added logs appear in the list before the
        ' search.
        list.PopulateWorkLogList()
        list.cmdSearch.PerformClick()
        ' The search form opens without blocking, so it is found among the open forms and filled
        ' in directly.
        Dim search As frmSearchCategory = Application.OpenForms.OfType(Of frmSearchCategory)().Single()
        search.m_EmployeeNoTick.Checked = True
        search.m_EmployeeNo.Value = "E2"
        ' Submitting with employee E2 ticked raises no message and leaves only E2's logs in the
        ' list.
        Assert.Empty(Ui.Run(Sub() search.btnSubmitSearch.PerformClick()))
        Assert.Equal({"E2"}, Shown(list.lstWorkLog).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("EmployeeNo"))).ToArray())
    End Sub

    <Fact>
    Public Sub TheShiftListSavesAddedAndRenamedShifts()
        Dim list As frmWorkLogEntry = LoggedIn()
        Ui.Run(Sub() list.ChangeShiftName.PerformClick(),
               Sub(f)
                   Dim shifts = DirectCast(f, frmAddNewShift)
                   ' The edits go straight into the DataTable behind the grid: the default shift
                   ' is renamed Day and a Night row is added. Both must be in the shift table
                   ' after the save.
                   Dim table As DataTable = Shown(shifts.lstShiftListing)
                   table.Rows(0)(0) = "Day"
                   table.Rows.Add("Night")
                   shifts.btnSave.PerformClick()
               End Sub)
        Assert.Equal({"Day", "Night"}, Column("SELECT ShiftTypes FROM ShiftType ORDER BY ShiftTypes"))
    End Sub

    <Fact>
    Public Sub AnOptionTickIsKeptAndAppendsTheCommentToTheProblem()
        Dim list As frmWorkLogEntry = LoggedIn()
        ' Clicking the menu item ticks it and stores 1 in the OverideNonPmDesc setting.
        list.mnOverNonPm.PerformClick()
        Assert.True(list.mnOverNonPm.Checked)
        Assert.Equal(1, Global.WorkLog.My.MySettings.Default.OverideNonPmDesc)
        NewEntry(list, Sub(entry)
                           entry.m_Shift.Text = "A"
                           entry.m_Employee.Value = "E1"
                           ' The entry is filled as the order look-up would fill it for existing
                           ' order 0000000041, whose problem is Leak. With the option on, saving
                           ' appends the comment to that problem after a line break.
                           entry.m_WorkorderNo.Text = "0000000041"
                           entry.GetWorktypeFromWorkorder("0000000041")
                           entry.m_Status.Value = 1
                           entry.m_Comments.Text = "Tightened"
                           entry.btnSave.PerformClick()
                       End Sub)
        Assert.Equal("Leak" & vbCrLf & "Tightened", TestDb.Value(Path, "SELECT ProblemDescription FROM workorders WHERE WorkorderNo = '0000000041'"))
    End Sub

    <Fact>
    Public Sub ExportWritesTheShownColumnsAndRowsToExcelReport()
        Dim list As frmWorkLogEntry = LoggedIn()
        AddLog("E1", 2, 0)
        AddLog("E2", 1, 0)
        list.PopulateWorkLogList()
        ' Any earlier export file in the application folder is deleted first, so the file read
        ' below can only come from this export.
        Dim file As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "excelReport.xls")
        IO.File.Delete(file)
        Assert.Empty(Ui.Run(Sub() list.cmdExportToExcel.PerformClick()))
        Using stream As IO.FileStream = IO.File.OpenRead(file)
            Dim sheet = New HSSFWorkbook(stream).GetSheetAt(0)
            Dim header = sheet.GetRow(0)
            ' The header text is read cell by cell from row 0. The ID column is left out of the
            ' export, and Date comes first.
            Dim headers = Enumerable.Range(0, header.LastCellNum).Select(Function(i) header.GetCell(i).StringCellValue).ToList()
            Assert.DoesNotContain("ID", headers)
            Assert.Equal("Date", headers(0))
            ' LastRowNum is zero-based, so 2 means a header plus two data rows, one per log. The
            ' first data row belongs to Siti.
            Assert.Equal(2, sheet.LastRowNum)
            Assert.Equal("Siti", sheet.GetRow(1).GetCell(headers.IndexOf("Name")).StringCellValue)
        End Using
    End Sub

    <Fact>
    Public Sub ExitGoesBackToTheLogin()
        Dim list As frmWorkLogEntry = LoggedIn()
        ' Exit either closes or hides the list, and the login must be visible again.
        list.btnExit.PerformClick()
        Assert.True(list.IsDisposed OrElse Not list.Visible)
        Assert.True(list.myLoginForm.Visible)
    End Sub
End Class

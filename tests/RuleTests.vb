Imports WorkLog

''' <summary>
''' The rules, branches and refusals that the jobs rest on, related cases grouped, driven through the
''' forms as in JobTests.
''' </summary>
Public Class RuleTests
    Inherits FormsTest

    ''' <summary>What a new entry for a new order needs to be saved.</summary>
    Private Shared Sub FillNewOrder(ByVal entry As frmNewWorkLogEntry)
        ' Fills every field the save checks for a new order. No hours are set, so labour comes out
        ' as zero.
        entry.m_Shift.Text = "A"
        entry.m_Employee.Value = "E1"
        entry.cmdNewWo.PerformClick()
        entry.cboWorkTrade.Value = 1
        entry.txtProbDesc.Text = "Noise"
    End Sub

    ''' <summary>What a new entry on an existing order needs, as the order look-up fills it.</summary>
    Private Shared Sub FillExistingOrder(ByVal entry As frmNewWorkLogEntry, ByVal order As String)
        ' GetWorktypeFromWorkorder is called directly, as the look-up does, to load the order's
        ' work type. Status is set to 1, the value the look-up test shows for order 0000000041.
        entry.m_Shift.Text = "A"
        entry.m_Employee.Value = "E1"
        entry.m_WorkorderNo.Text = order
        entry.GetWorktypeFromWorkorder(order)
        entry.m_Status.Value = 1
    End Sub

    <Fact>
    Public Sub Login_RefusesEmptyFieldsAndAWrongPassword()
        Dim login As New frmLogin
        login.Show()
        ' Three clicks in one run. With both boxes empty, the user name is asked for first; with
        ' only a name, the password; with a wrong password, the login is refused. No list opens,
        ' and the login stays shown.
        Dim messages = Ui.Run(Sub()
                                  login.cmdLogin.PerformClick()
                                  login.txtLogin.Text = "ali"
                                  login.cmdLogin.PerformClick()
                                  login.txtPassword.Text = "wrong"
                                  login.cmdLogin.PerformClick()
                              End Sub)
        Assert.Equal({"Please enter user name", "Please enter a password", "Invalid Login and password entered"}, messages)
        Assert.Empty(Application.OpenForms.OfType(Of frmWorkLogEntry)())
        Assert.True(login.Visible)
    End Sub

    <Fact>
    Public Sub DatabaseDialog_RefusesNoPathAMissingFileAndAForeignDatabaseAndCanBeToldNo()
        ' A database holding only an unrelated table stands for a file that is not a WorkLog
        ' database.
        Dim foreign As String = Path & ".foreign"
        TestDb.Rows(foreign, "CREATE TABLE other (x)")
        Dim withoutLog As String = TestDb.Create()
        Dim dialog As New frmAddDBPath
        dialog.Show()
        ' Each choice writes the path into the dialog the way a pick would, then presses Save.
        Dim choose = Sub(file As String)
                         dialog.WorkLogDataPath = file
                         dialog.lblUserPassPath.Text = file
                         dialog.btnSave.PerformClick()
                     End Sub
        ' The four answers line up with the four prompts. The last answer, "No", declines creating
        ' the log tables for the otherwise acceptable file.
        Dim messages = Ui.Run(Sub()
                                  choose("")
                                  choose(Path & ".missing")
                                  choose(foreign)
                                  choose(withoutLog)
                              End Sub, "OK", "OK", "OK", "No")
        Assert.Equal(4, messages.Count)
        Assert.Equal("Please select a database file first before clicking on save", messages(0))
        Assert.Equal("Invalid File selected.Please try again", messages(1))
        Assert.Contains("Please select a valid database", messages(2))
        Assert.StartsWith("The system will create additional tables", messages(3))
        ' After all four refusals the saved connection path is unchanged, and the dialog stays
        ' open.
        Assert.Equal(Path, Global.WorkLog.My.MySettings.Default.ConnectionPath)
        Assert.True(dialog.Visible)
    End Sub

    <Fact>
    Public Sub NewEntry_AsksForEachRequiredFieldInTurn()
        Dim list As frmWorkLogEntry = LoggedIn()
        ' Each Save fills one more field and must produce the message for the next missing one, in
        ' the order shift, employee, order number, trade, problem. The last save still lacks the
        ' problem, so no log row is written.
        Dim messages = NewEntry(list, Sub(entry)
                                          entry.btnSave.PerformClick()
                                          entry.m_Shift.Text = "A"
                                          entry.btnSave.PerformClick()
                                          entry.m_Employee.Value = "E1"
                                          entry.btnSave.PerformClick()
                                          entry.cmdNewWo.PerformClick()
                                          entry.btnSave.PerformClick()
                                          entry.cboWorkTrade.Value = 1
                                          entry.btnSave.PerformClick()
                                      End Sub)
        Assert.Equal({"Please select a shift", "Please select an employee", "Please enter a work order no", "Please select work trade", "Please enter Problem Description"}, messages)
        Assert.Equal(0L, TestDb.Value(Path, "SELECT Count(*) FROM ShiftLog"))
    End Sub

    <Fact>
    Public Sub NewOrder_IsNumberedOneInAnEmptyTableAndCostsNothingWithoutHours()
        ' Emptying workorders shows that numbering starts at 0000000001 when there is no earlier
        ' order.
        TestDb.Rows(Path, "DELETE FROM workorders")
        Dim list As frmWorkLogEntry = LoggedIn()
        NewEntry(list, Sub(entry)
                           FillNewOrder(entry)
                           entry.btnSave.PerformClick()
                       End Sub)
        Assert.Equal({"0000000001"}, Column("SELECT WorkorderNo FROM workorders"))
        ' Without hours, labour is stored with zero hours and zero cost, while the log's Hours
        ' column stays NULL rather than 0.
        Assert.Equal({0.0, 0.0}, {CDbl(TestDb.Value(Path, "SELECT TotHour FROM WorkorderLabor")), CDbl(TestDb.Value(Path, "SELECT TotCost FROM WorkorderLabor"))})
        Assert.Equal(DBNull.Value, TestDb.Value(Path, "SELECT Hours FROM ShiftLog"))
    End Sub

    <Fact>
    Public Sub Closing_NeedsDoneAsksAboutOpenLogsAndWritesActualDatesAndEveryLogsStatus()
        UseDottedDatesWithoutAmPm()
        Dim list As frmWorkLogEntry = LoggedIn()
        ' The log added here is the only one in ShiftLog, and it is the unfinished log that
        ' closing asks about.
        AddLog("E2", 1, 0)
        Dim day As Date = Date.Today.AddDays(-1)
        ' Each pass tries to close order 0000000041 twice: first with Done set to No, which is
        ' refused, then with Done set to Yes.
        Dim close = Sub(entry As frmNewWorkLogEntry)
                        FillExistingOrder(entry, "0000000041")
                        entry.m_Status.Value = 2
                        entry.m_DateStart.Value = day.AddHours(8)
                        entry.m_DateEnd.Value = day.AddHours(17.5)
                        entry.m_Done.Value = "No"
                        entry.btnSave.PerformClick()
                        entry.m_Done.Value = "Yes"
                        entry.btnSave.PerformClick()
                    End Sub
        ' Answering "No" to the open-logs question cancels the save, so only the earlier log
        ' remains.
        Dim messages = NewEntry(list, close, "OK", "No")
        Assert.Equal("Please set Done to Yes first before closing the work order", messages(0))
        Assert.StartsWith("There are work logs for this work order that has not been completed yet.", messages(1))
        Assert.Equal(1L, TestDb.Value(Path, "SELECT Count(*) FROM ShiftLog"))

        ' Answering "Yes" lets the save go through, and the third message is the creation notice.
        messages = NewEntry(list, close, "OK", "Yes", "OK")
        Assert.Equal("Work Log Created", messages(2))
        Dim order As DataRow = TestDb.Rows(Path, "SELECT * FROM workorders WHERE WorkorderNo = '0000000041'").Rows(0)
        ' The order closes with status 2, an actual start equal to the entry's start, and an
        ' actual end of today's date rather than the entered end. Both logs, the old one and the
        ' new one, get status 2.
        Assert.Equal({2L, day.AddHours(8), Date.Today}, {order("WorkStatus"), order("ActDateStart"), order("ActDateEnd")})
        Assert.Equal({2L, 2L}, Column("SELECT Status FROM ShiftLog"))
    End Sub

    <Fact>
    Public Sub ClosingAPreventiveOrderFromAnEditClosesItsScheduleAndWritesNoActualDatesWithoutLabour()
        UseDottedDatesWithoutAmPm()
        ' Order 0000000040 has a schedule row. With its labour rows removed, closing it must leave
        ' the order's actual dates empty.
        Dim list As frmWorkLogEntry = ListWithALog("0000000040")
        TestDb.Rows(Path, "DELETE FROM WorkorderLabor")
        Dim done As New Date(2026, 5, 30, 16, 0, 0)
        Dim messages = Edit(list, Sub(entry)
                                      ' When the log is edited, the asset is locked while the
                                      ' failure code stays editable.
                                      Assert.True(entry.m_Assets.ReadOnly)
                                      Assert.False(entry.m_FailureCode.ReadOnly)
                                      entry.m_Status.Value = 2
                                      entry.m_Done.Value = "Yes"
                                      entry.m_DateEnd.Value = done
                                      entry.btnSave.PerformClick()
                                  End Sub)
        Assert.Equal({"Work Log Updated"}, messages)
        ' The schedule dates are cast to text and parsed with CDate, so they compare as dates. The
        ' completion date becomes the done day, and the next date falls 21 days after it.
        Dim schedule As DataRow = TestDb.Rows(Path, "SELECT CAST(ActualCompDate AS TEXT) AS ActualCompDate, CAST(NextDate AS TEXT) AS NextDate FROM PMSchedule").Rows(0)
        Assert.Equal(done.Date, CDate(schedule("ActualCompDate")))
        Assert.Equal(done.Date.AddDays(21), CDate(schedule("NextDate")))
        Dim order As DataRow = TestDb.Rows(Path, "SELECT * FROM workorders WHERE WorkorderNo = '0000000040'").Rows(0)
        Assert.Equal({2L, DBNull.Value, DBNull.Value}, {order("WorkStatus"), order("ActDateStart"), order("ActDateEnd")})
        ' The log keeps the full end time, hour included, not just the date.
        Assert.Equal(done, TestDb.Value(Path, "SELECT DateEnd FROM ShiftLog"))
    End Sub

    <Fact>
    Public Sub EditingALogOfAClosedOrderLocksTheEntry()
        ' Order 0000000039 is closed, so its log opens read-only, with save and add disabled.
        Dim list As frmWorkLogEntry = ListWithALog("0000000039")
        Edit(list, Sub(entry)
                       Assert.False(entry.btnSave.Enabled)
                       Assert.False(entry.cmdAdd.Enabled)
                       Assert.True(entry.m_Hours.ReadOnly)
                       Assert.True(entry.m_Shift.ReadOnly)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Materials_AreCheckedAgainstTheStockBalanceUnlessNegativeIsAllowedAndDeletingKeepsUnselectedUnsavedRows()
        Dim list As frmWorkLogEntry = ListWithALog()
        Dim messages = Edit(list, Sub(entry)
                                      entry.tbWorkLog.SelectedTab = entry.tbWorkLog.Tabs(1).TabPage
                                      ' Adds one material line by part number and quantity.
                                      Dim add = Sub(part As String, quantity As String)
                                                    entry.cboPartNo.Text = part
                                                    entry.txtPartQty.Text = quantity
                                                    entry.cmdAdd.PerformClick()
                                                End Sub
                                      ' A quantity of 8 for S1 is refused as more than the stock
                                      ' balance, so only the existing line remains. A quantity of
                                      ' 7 for S1 is accepted.
                                      add("S1", "8")
                                      Assert.Equal(1, Shown(entry.lstPartList).Rows.Count)
                                      add("S1", "7")
                                      add("S2", "5")
                                      Assert.Equal({"S1", "S1", "S2"}, Shown(entry.lstPartList).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("StockNo"))).ToArray())
                                      ' Deleting the unsaved S2 line needs no confirmation and
                                      ' drops it from the grid.
                                      GridMouse.SelectRow(entry.lstPartList, 2)
                                      entry.cmdDelete.PerformClick()
                                      Assert.Equal(2, Shown(entry.lstPartList).Rows.Count)
                                      entry.cboPartNo.Text = "S9"
                                      entry.cboPartDescription.Text = "Chain"
                                      add("S2", "5")
                                      GridMouse.SelectRow(entry.lstPartList, 0)
                                      GridMouse.View(entry.lstPartList).Rows(2).Selected = True
                                      entry.cmdDelete.PerformClick()
                                      Assert.Equal({7.0}, Shown(entry.lstPartList).DefaultView.Cast(Of DataRowView).Select(Function(r) CDbl(r("Quantity"))).ToArray())
                                  End Sub, "OK", "Yes")
        ' Only two prompts appear over the whole edit: the stock refusal and one delete
        ' confirmation.
        Assert.Equal({"Quantity entered is more than stock balance at store.Please try again", "Are you sure you want to delete this record?"}, messages)
        Assert.Empty(Column("SELECT IssueID FROM Issue"))
    End Sub

    <Fact>
    Public Sub DirectIssue_RefusesAMissingDescriptionQuantityOrPrice()
        Dim list As frmWorkLogEntry = ListWithALog()
        Dim messages = Edit(list, Sub(entry)
                                      entry.tbWorkLog.SelectedTab = entry.tbWorkLog.Tabs(2).TabPage
                                      ' Add is pressed three times, each time missing the
                                      ' description, the quantity or the unit price, in that
                                      ' order. Each attempt is refused, and the Direct table keeps
                                      ' only its seeded row.
                                      entry.cmdDIAdd.PerformClick()
                                      entry.cboDirectIssue.Text = "Painting"
                                      entry.txtDiQty.Text = ""
                                      entry.cmdDIAdd.PerformClick()
                                      entry.txtDiQty.Text = "2"
                                      entry.txtDiUnitPrice.Text = ""
                                      entry.cmdDIAdd.PerformClick()
                                  End Sub)
        Assert.Equal({"Please enter service or part description", "Please enter direct issue quantity", "Please enter unit price"}, messages)
        Assert.Equal(1L, TestDb.Value(Path, "SELECT Count(*) FROM Direct"))
    End Sub

    <Fact>
    Public Sub EntryFields_RefuseUnlistedItemsWorkTypeTwoAndClosingWhileItIsDisabled()
        Dim list As frmWorkLogEntry = LoggedIn()
        ' The menu item turns off closing orders for this run.
        list.mnDisableCloseWO.PerformClick()
        Dim messages = NewEntry(list, Sub(entry)
                                          entry.m_Shift.Focus()
                                          ' A shift that is not in the list is refused when focus
                                          ' leaves the box, and the box is cleared.
                                          entry.m_Shift.Text = "Z"
                                          entry.m_Hours.Focus()
                                          Assert.Equal("", entry.m_Shift.Text)
                                          entry.cboWorkType.Focus()
                                          ' Work type 2 is refused as an invalid selection and
                                          ' replaced by 3.
                                          entry.cboWorkType.Value = 2
                                          entry.m_Hours.Focus()
                                          Assert.Equal(3, entry.cboWorkType.Value)
                                          entry.m_Status.Focus()
                                          ' With closing disabled, status 2 is refused and focus
                                          ' is held on the status box. Setting it back to 1 lets
                                          ' focus leave with no further message.
                                          entry.m_Status.Value = 2
                                          entry.m_Hours.Focus()
                                          Assert.Same(entry.m_Status, entry.ActiveControl)
                                          entry.m_Status.Value = 1
                                          entry.m_Hours.Focus()
                                      End Sub)
        Assert.Equal(3, messages.Count)
        Assert.Equal("Item not Found.Please select an item from the list", messages(0))
        Assert.StartsWith("Invalid Selection.", messages(1))
        Assert.Equal(" You are not allowed to close work orders from this application", messages(2))
    End Sub

    <Fact>
    Public Sub Search_CombinesTheTickedCriteriaAndAsksForAnEmptyOne()
        UseDottedDatesWithoutAmPm()
        Dim list As frmWorkLogEntry = LoggedIn()
        AddLog("E1", 1, 0)
        AddLog("E2", 1, 0)
        AddLog("E1", 1, 0)
        ' Of the three logs, the second is moved to asset A2 and the third to an old date. With
        ' asset A1, dates from two days ago and status 1 all ticked, only log 1 passes.
        TestDb.Rows(Path, "UPDATE ShiftLog SET Asset = 'A2' WHERE ID = 2")
        TestDb.Rows(Path, "UPDATE ShiftLog SET DT = '2025-01-01 00:00:00' WHERE ID = 3")
        list.cmdSearch.PerformClick()
        Dim search As frmSearchCategory = Application.OpenForms.OfType(Of frmSearchCategory)().Single()
        ' Ticking the asset criterion without choosing an asset is refused before any search runs.
        search.m_AssetNoTick.Checked = True
        Dim messages = Ui.Run(Sub() search.btnSubmitSearch.PerformClick())
        Assert.Equal({"Please select an asset"}, messages)
        search.m_Assets.Value = "A1"
        search.m_DateRangeTick.Checked = True
        search.m_StartDate.Value = Date.Today.AddDays(-2)
        search.m_StatusTick.Checked = True
        search.m_Status.Value = 1
        Assert.Empty(Ui.Run(Sub() search.btnSubmitSearch.PerformClick()))
        Assert.Equal({1}, Shown(list.lstWorkLog).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))).ToArray())
    End Sub

    <Fact>
    Public Sub ShiftList_DeletesARemovedShift()
        Dim list As frmWorkLogEntry = LoggedIn()
        ' A second shift, B, is added, so removing the first grid row leaves exactly B after the
        ' save.
        TestDb.Rows(Path, "INSERT INTO ShiftType VALUES ('B')")
        Ui.Run(Sub() list.ChangeShiftName.PerformClick(),
               Sub(f)
                   Dim shifts = DirectCast(f, frmAddNewShift)
                   Shown(shifts.lstShiftListing).Rows(0).Delete()
                   shifts.btnSave.PerformClick()
               End Sub)
        Assert.Equal({"B"}, Column("SELECT ShiftTypes FROM ShiftType"))
    End Sub
End Class

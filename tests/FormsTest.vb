Imports WorkLog

''' <summary>
''' What the form tests share: a database file made for each test and set as the program's database,
''' the options at their defaults, the forms closed afterwards, and the steps a user takes to get to a
''' screen.
''' </summary>
<Collection("forms")>
Public MustInherit Class FormsTest
    Implements IDisposable

    Protected ReadOnly Path As String = TestDb.Create()
    Protected ReadOnly Today As String = Date.Today.ToString("yyyy-MM-dd HH:mm:ss")
    Private ReadOnly Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Dim settings As Global.WorkLog.My.MySettings = Global.WorkLog.My.MySettings.Default
        settings.ConnectionPath = Path
        settings.OverideNonPmDesc = 0
        settings.OveridePmDesc = 0
        settings.DisableCloseWO = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = Culture
        For pass As Integer = 1 To 3
            For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                open.Dispose()
            Next
        Next
    End Sub

    ''' <summary>The rest of the test runs as on a machine that writes dates 12.31.2026 and no AM/PM marker.</summary>
    Protected Shared Sub UseDottedDatesWithoutAmPm()
        Dim dotted As Globalization.CultureInfo = CType(Globalization.CultureInfo.GetCultureInfo("en-US").Clone(), Globalization.CultureInfo)
        dotted.DateTimeFormat.DateSeparator = "."
        dotted.DateTimeFormat.AMDesignator = ""
        dotted.DateTimeFormat.PMDesignator = ""
        Threading.Thread.CurrentThread.CurrentCulture = dotted
    End Sub

    Protected Function LoggedIn() As frmWorkLogEntry
        Dim login As New frmLogin
        login.Show()
        login.txtLogin.Text = "ali"
        login.txtPassword.Text = "secret"
        login.cmdLogin.PerformClick()
        Return Application.OpenForms.OfType(Of frmWorkLogEntry)().Last()
    End Function

    ''' <summary>A log of today (on order 41 unless another is given) with its labour row.</summary>
    Protected Sub AddLog(ByVal employee As String, ByVal hours As Double, ByVal downtime As Double, Optional ByVal order As String = "0000000041")
        TestDb.Rows(Path, "INSERT INTO WorkorderLabor (WorkorderNo, EmployeeNo, TotHour, HourlySalary, StartDate, EndDate, TotCost) VALUES (?, ?, ?, 0, ?, ?, 0)",
                    order, employee, hours, Today, Today)
        TestDb.Rows(Path, "INSERT INTO ShiftLog (DT, Shift, EmployeeNo, Hours, WorkOrderNo, Status, Asset, Done, FailureCode, DownTime, Comments, LocationNo, DateStart, DateEnd, LaborCode) " &
                    "VALUES (?, 'A', ?, ?, ?, 1, 'A1', 'No', 'FC1', ?, 'Checked', 'L1', ?, ?, (SELECT Max(WorkorderLaborID) FROM WorkorderLabor))",
                    Today, employee, hours, order, downtime, Today, Today)
    End Sub

    ''' <summary>The first column of what a query gives, as stored.</summary>
    Protected Function Column(ByVal sql As String) As Object()
        Return TestDb.Rows(Path, sql).Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray()
    End Function

    Protected Shared Function Shown(ByVal grid As Infragistics.Win.UltraWinGrid.UltraGrid) As DataTable
        Return DirectCast(grid.DataSource, DataSet).Tables(0)
    End Function

    ''' <summary>Logs in and lists a log of today (on order 41 unless another is given).</summary>
    Protected Function ListWithALog(Optional ByVal order As String = "0000000041") As frmWorkLogEntry
        Dim list As frmWorkLogEntry = LoggedIn()
        AddLog("E1", 2, 0, order)
        list.PopulateWorkLogList()
        Return list
    End Function

    ''' <summary>Opens a new entry from the list, hands it to fill, and closes it when it is left open.</summary>
    Protected Function NewEntry(ByVal list As frmWorkLogEntry, ByVal fill As Action(Of frmNewWorkLogEntry), ParamArray ByVal answers() As String) As List(Of String)
        Return Ui.Run(Sub() list.btnNewEntry.PerformClick(),
                      Sub(f)
                          fill(DirectCast(f, frmNewWorkLogEntry))
                          If Not f.IsDisposed Then f.Close()
                      End Sub, answers)
    End Function

    ''' <summary>Opens the first log of the list for editing, hands the entry form to edit, and closes it.</summary>
    Protected Function Edit(ByVal list As frmWorkLogEntry, ByVal change As Action(Of frmNewWorkLogEntry), ParamArray ByVal answers() As String) As List(Of String)
        Return Ui.Run(Sub() GridMouse.DoubleClickRow(list.lstWorkLog, 0),
                      Sub(f)
                          change(DirectCast(f, frmNewWorkLogEntry))
                          If Not f.IsDisposed Then f.Close()
                      End Sub, answers)
    End Function
End Class

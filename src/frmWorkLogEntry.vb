Imports System.Data.OleDb
Imports Infragistics.Win
Imports System.Windows.Forms
Imports System.Data.Common
''' <summary>
''' Main work-log window. It opens the log database named by WorkLogDataPath and fills lstWorkLog
''' with ShiftLog rows, either for the picked date or for a filter sent back from the search form.
''' The entry, shift and search forms it opens all receive this form's connection. Closing it closes
''' the connection and shows the login form again when myLoginForm is set.
''' </summary>
Public Class frmWorkLogEntry
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Appended unquoted to the provider's Data Source. It must be set before the form loads,
    ''' because Load opens the database at once.
    ''' </summary>
    Public WorkLogDataPath As String
    Dim Proceed As Boolean = False
    ''' <summary>
    ''' Set only after OpenDatabase has opened the file and checked its tables. CloseDatabase tests
    ''' it so that Close runs once per successful open.
    ''' </summary>
    Dim IsDatabaseOpen As Boolean = False
    ''' <summary>
    ''' Child forms are handed this same object when they open, so their commands run on the
    ''' connection held here at that moment.
    ''' </summary>
    Public WorkLogDB As OleDbConnection
    ''' <summary>
    ''' Bound to lstWorkLog. Each query refill clears it and fills it again, and the code below
    ''' reaches the result by position as Tables(0).
    ''' </summary>
    Dim dtWorkLog As New DataSet
    Public IsListingInitialised As Boolean = False
 
    ''' <summary>
    ''' The login form to show again on close. It stays Nothing when this form is opened some other
    ''' way.
    ''' </summary>
    Public myLoginForm As frmLogin

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Order matters here. The database is opened first so the date editor's ValueChanged handler
    ''' finds WorkLogDB set and can query. The Hours and Downtime summaries look up columns in band
    ''' 0, so those columns must already exist in the bound grid when this runs.
    ''' </summary>
    Private Sub frmWorkLogEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OpenDatabase()
        m_WorkDateTime.Value = Today
        ' Each stored flag reads as unchecked for 0 and as checked for any other value. The menu
        ' handlers below only ever write 0 or 1.
        If My.Settings.OveridePmDesc = 0 Then
            mnOverPM.Checked = False
        Else
            mnOverPM.Checked = True
        End If
        If My.Settings.OverideNonPmDesc = 0 Then
            mnOverNonPm.Checked = False
        Else
            mnOverNonPm.Checked = True
        End If
        If My.Settings.DisableCloseWO = 0 Then
            mnDisableCloseWO.Checked = False
        Else
            mnDisableCloseWO.Checked = True
        End If
        Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn
        column = lstWorkLog.DisplayLayout.Bands(0).Columns("Hours")
        lstWorkLog.DisplayLayout.Bands(0).Summaries.Add("TtlManHours", Infragistics.Win.UltraWinGrid.SummaryType.Sum, column)
        column = lstWorkLog.DisplayLayout.Bands(0).Columns("Downtime")
        lstWorkLog.DisplayLayout.Bands(0).Summaries.Add("TtlDowntime", Infragistics.Win.UltraWinGrid.SummaryType.Sum, column)
    End Sub

    ''' <summary>
    ''' Tries the ACE provider first and falls back to Jet 4.0 if that open throws. A failure in the
    ''' fallback goes up to the caller, and IsDatabaseOpen stays False. The method then makes sure
    ''' ShiftLog and ShiftType exist, creating each one whose name returns no schema rows. A new
    ''' empty file therefore ends up with both tables and one shift, 'A'.
    ''' </summary>
    Private Sub OpenDatabase()

        WorkLogDB = New OleDbConnection
        Dim MySchema As DataTable
        Try
            ' Any exception from this open triggers the Jet retry, not only a missing provider.
            WorkLogDB.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + WorkLogDataPath
            WorkLogDB.Open()
        Catch ex As Exception
            WorkLogDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + WorkLogDataPath
            WorkLogDB.Open()
        End Try
       
        ' The restriction array is catalog, schema, table name and table type. Only the name is
        ' given, so the match is by table name alone.
        MySchema = WorkLogDB.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, "ShiftLog", Nothing})
        If MySchema.Rows.Count = 0 Then CreateShiftLogTable()
        MySchema.Clear()
        MySchema = WorkLogDB.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, "ShiftType", Nothing})
        If MySchema.Rows.Count = 0 Then CreateShiftTypeTable()
        ' Reached only when the open and both table checks succeed.
        IsDatabaseOpen = True
    End Sub
    Private Sub CloseDatabase()
        ' The colon puts both statements on the single-line If, so the close and the flag reset
        ' happen together or not at all.
        If IsDatabaseOpen = True Then WorkLogDB.Close() : IsDatabaseOpen = False
    End Sub
    ''' <summary>
    ''' These column names are the ones the SELECTs in PopulateWorkLogList and
    ''' PopulateWorkLogListFromSearchScreen read, and the ones the grid column keys use. Renaming
    ''' one means changing all three places.
    ''' </summary>
    Private Sub CreateShiftLogTable()
        Dim sqlcmdtext As String
        Dim TableCmd As OleDbCommand
        '   dtWorkLog is a table of type worklog required for the grid
        'we need to make sure that there a is a table in the database that corresponds to it.
        sqlcmdtext = "CREATE TABLE ShiftLog(ID AUTOINCREMENT PRIMARY KEY,DT DATE,Shift VARCHAR(50),EmployeeNo VARCHAR(50),Hours DOUBLE,WorkOrderNo VARCHAR(50),Status NUMBER,Asset VARCHAR(50),Done VARCHAR(10),FailureCode VARCHAR(50),DownTime DOUBLE,Comments MEMO,LaborCode INTEGER,LocationNo VARCHAR(50),DateStart DATE,DateEnd DATE)"
        TableCmd = New OleDbCommand(sqlcmdtext, WorkLogDB)
        TableCmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Shift names are the primary key, so the same name cannot be stored twice. The seeded 'A' row
    ''' gives a new database one shift to start with.
    ''' </summary>
    Private Sub CreateShiftTypeTable()
        Dim sqlcmdtext As String
        Dim TableCmd As OleDbCommand
        sqlcmdtext = "CREATE TABLE ShiftType(ShiftTypes VARCHAR(50) PRIMARY KEY)"
        TableCmd = New OleDbCommand(sqlcmdtext, WorkLogDB)
        TableCmd.ExecuteNonQuery()
        ' The same command object is reused by replacing only its CommandText. The connection
        ' stays the same.
        sqlcmdtext = "INSERT INTO ShiftType VALUES('A')"
        TableCmd.CommandText = sqlcmdtext
        TableCmd.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Builds an empty table named WorkLog with display-style column names, adds it to dtWorkLog,
    ''' binds the grid and then sets IsListingInitialised.
    ''' </summary>
    Private Sub InitialiseWorkLogListing()
        '   dtWorkLog is a table of type worklog required for the grid
        'we need to make sure that there a is a table in the database that corresponds to it.

        Dim dtTempTable As New DataTable("WorkLog")
        dtTempTable.Columns.Add("Emp #", Type.GetType("System.String"))
        dtTempTable.Columns.Add("Hours", Type.GetType("System.Double"))
        dtTempTable.Columns.Add("WO #", Type.GetType("System.String"))
        dtTempTable.Columns.Add("Status", Type.GetType("System.Int32"))
        dtTempTable.Columns.Add("Asset", Type.GetType("System.String"))
        dtTempTable.Columns.Add("Done", Type.GetType("System.String"))
        dtTempTable.Columns.Add("Fail Code", Type.GetType("System.String"))
        dtTempTable.Columns.Add("DT", Type.GetType("System.Double"))
        dtTempTable.Columns.Add("Comments", Type.GetType("System.String"))
        dtWorkLog.Tables.Add(dtTempTable)
        lstWorkLog.DataSource = dtWorkLog
        IsListingInitialised = True
    End Sub

    ''' <summary>
    ''' Joins each ShiftLog row to the description of its asset, work order, employee, work status,
    ''' location and failure cause. LEFT JOINs keep log rows whose code has no match; the
    ''' description fields for those rows come back null. Access needs the nested parentheses when
    ''' there is more than one join.
    ''' </summary>
    Sub PopulateWorkLogList()

        Dim sqlcmdtext As String

        sqlcmdtext = "SELECT ShiftLog.ID,ShiftLog.DT, ShiftLog.Shift,ShiftLog.Asset, assets.AssetDescription,ShiftLog.Comments,Workorders.ProblemDescription,ShiftLog.EmployeeNo, employees.FirstName,ShiftLog.Hours,ShiftLog.WorkorderNo, Workorders.WorkStatus as Status, workstatus.WorkStatus, ShiftLog.Done, ShiftLog.FailureCode,FailureCause.FailureCauseDescription, ShiftLog.DownTime, ShiftLog.LocationNo, location.LocationDescription, ShiftLog.DateStart, ShiftLog.DateEnd, ShiftLog.LaborCode " + _
                    "FROM " + _
                    "(((((ShiftLog " + _
                    "LEFT JOIN assets ON ShiftLog.Asset = assets.AssetNumber) " + _
                    "LEFT JOIN Workorders ON ShiftLog.WorkorderNo = Workorders.WorkorderNo) " + _
                    "LEFT JOIN employees ON ShiftLog.EmployeeNo = employees.EmployeeNO) " + _
                    "LEFT JOIN workstatus ON Workorders.WorkStatus = workstatus.WorkStatusID) " + _
                    "LEFT JOIN location ON ShiftLog.LocationNo = location.LocationNo) LEft Join FailureCause ON ShiftLog.FailureCode = FailureCause.FailureCauseCode "

        ' Access SQL writes date literals between # signs with the month first. The "-" in the
        ' format is literal, so the order does not change with regional settings. Equality against
        ' the literal matches midnight values only, so a DT holding a time of day will not be
        ' listed.
        If IsDate(m_WorkDateTime.Value) Then
            sqlcmdtext = sqlcmdtext + " WHERE ShiftLog.Dt = #" & Format(m_WorkDateTime.Value, "MM-dd-yyyy") & "#"
        End If
        ' ID is an autoincrement, so descending order puts the latest entries at the top.
        sqlcmdtext = sqlcmdtext + " ORDER BY ShiftLog.ID DESC "
        PopulateDatasetBySqlCommand(dtWorkLog, sqlcmdtext)

        ' Captions change only the header text; code still refers to columns by their query names.
        ' DataColumnCollection falls back to a case-insensitive lookup, so "Dt" finds the DT
        ' column.
        dtWorkLog.Tables(0).Columns("Dt").Caption = "Date"
        dtWorkLog.Tables(0).Columns("EmployeeNo").Caption = "Employee No"
        dtWorkLog.Tables(0).Columns("WorkorderNo").Caption = "Work Order No"
        dtWorkLog.Tables(0).Columns("FailureCode").Caption = "Failure Code"
        dtWorkLog.Tables(0).Columns("FirstName").Caption = "Name"
        dtWorkLog.Tables(0).Columns("ProblemDescription").Caption = "Problem Desc"

        ' Assigning DataSource again rebinds the grid, which is why the hidden columns, formats
        ' and widths are set again on every refresh. ID, LaborCode and Status are hidden from view
        ' but stay in the row for the double-click editor.
        lstWorkLog.DataSource = dtWorkLog
        lstWorkLog.DisplayLayout.Bands(0).Columns("ID").Hidden = True
        lstWorkLog.DisplayLayout.Bands(0).Columns("LaborCode").Hidden = True
        lstWorkLog.DisplayLayout.Bands(0).Columns("Status").Hidden = True
        ' "G" shows the general date with long time.
        lstWorkLog.DisplayLayout.Bands(0).Columns("DateStart").Format = "G"
        lstWorkLog.DisplayLayout.Bands(0).Columns("DateEnd").Format = "G"
        lstWorkLog.DisplayLayout.Bands(0).Columns("Downtime").Format = "#,##0.00"
        lstWorkLog.DisplayLayout.Bands(0).Columns("Hours").Format = "#,##0.00"

        lstWorkLog.DisplayLayout.Bands(0).Columns("Shift").Width = 40
        lstWorkLog.DisplayLayout.Bands(0).Columns("DT").Width = 70
        lstWorkLog.DisplayLayout.Bands(0).Columns("Comments").Width = 200
        lstWorkLog.DisplayLayout.Bands(0).Columns("AssetDescription").Width = 150
        lstWorkLog.DisplayLayout.Bands(0).Columns("Done").Width = 40

    End Sub
    ''' <summary>
    ''' Clear empties the rows of every table but keeps their columns. Fill then reloads the same
    ''' table with the new query's rows. If WorkLogDB were closed, Fill would open it for the call
    ''' and close it again.
    ''' </summary>
    Private Sub PopulateDatasetBySqlCommand(ByRef dtTargetDataset As DataSet, ByVal sqlCmdString As String)

        dtTargetDataset.Clear()
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(sqlCmdString, WorkLogDB)
        da.Fill(dtTargetDataset)
        da.Dispose()
    End Sub
    ''' <summary>
    ''' Uses the COM FileSystemObject late-bound. The untyped return is the Boolean from fileexists.
    ''' </summary>
    Function FExists(ByVal OrigFile As String)
        Dim ScrObj
        ScrObj = CreateObject("Scripting.FileSystemObject")
        FExists = ScrObj.fileexists(OrigFile)
    End Function

    ''' <summary>
    ''' Closes the connection, then lets frmAddDBPath work with a reference to this form.
    ''' OpenDatabase then uses WorkLogDataPath as it stands after the dialog closes. An open failure
    ''' there leaves IsDatabaseOpen False, and the grid keeps its old rows until the date changes.
    ''' </summary>
    Private Sub MenuOpenDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpenDatabase.Click
        Dim frmDBPath As New frmAddDBPath

        CloseDatabase()
        frmDBPath.prtWorkLogForm = Me
        frmDBPath.ShowDialog(Me)
        OpenDatabase()

    End Sub

    ''' <summary>
    ''' The Closed handler calls CloseDatabase again, but the IsDatabaseOpen flag makes that second
    ''' call do nothing.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        CloseDatabase()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the editor the selected day, the shared connection and this form as its
    ''' back-reference, with start and end preset to now. ShowDialog blocks until the editor closes.
    ''' </summary>
    Private Sub btnNewEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewEntry.Click
        Dim NewEntryForm As New frmNewWorkLogEntry

        NewEntryForm.shiftTime = CType(m_WorkDateTime.Value, Date)
        NewEntryForm.WorkLogDB = WorkLogDB
        NewEntryForm.myWorkLogList = Me
        NewEntryForm.cmdNewWo.Enabled = True
        NewEntryForm.m_DateEnd.Value = Now
        NewEntryForm.m_DateStart.Value = Now
        NewEntryForm.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Opens the search dialog modally without giving it the connection.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myFrmSearchCat As New frmSearchCategory
        myFrmSearchCat.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Hands the shift dialog the shared connection so it can edit ShiftType.
    ''' </summary>
    Private Sub ChangeShiftName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeShiftName.Click
        Dim AddShiftForm As New frmAddNewShift()
        AddShiftForm.WorkLogDB = WorkLogDB
        AddShiftForm.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Opens the same editor in update mode, prefilled from the active row. Each field takes the
    ''' cell's displayed text, looked up by column key in the band of the active row. Any exception,
    ''' such as a missing column or no active row, is shown in a message box instead of being
    ''' raised.
    ''' </summary>
    Private Sub lstWorkLog_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles lstWorkLog.DoubleClickRow
        Try
            Dim NewEntryForm As New frmNewWorkLogEntry
            NewEntryForm.Text = "Edit WorkLog Entry"

            NewEntryForm.btnSave.Text = "Update"
            ' GetCellText returns the formatted text. Hours and DownTime therefore arrive as
            ' "#,##0.00" strings, so 1234.5 reaches the editor as "1,234.50" under a culture that
            ' uses comma grouping. DateStart and DateEnd arrive in "G" format.
            NewEntryForm.m_Shift.Text = _
             lstWorkLog.ActiveRow.GetCellText( _
                     lstWorkLog.DisplayLayout.Bands( _
                        lstWorkLog.ActiveRow.Band.Index).Columns("Shift"))
            NewEntryForm.m_Employee.Value = _
                    lstWorkLog.ActiveRow.GetCellText( _
                            lstWorkLog.DisplayLayout.Bands( _
                                lstWorkLog.ActiveRow.Band.Index).Columns("EmployeeNo"))
            NewEntryForm.m_Hours.Text = _
                   lstWorkLog.ActiveRow.GetCellText( _
                           lstWorkLog.DisplayLayout.Bands( _
                               lstWorkLog.ActiveRow.Band.Index).Columns("Hours"))
            NewEntryForm.m_WorkorderNo.Text = _
              lstWorkLog.ActiveRow.GetCellText( _
                      lstWorkLog.DisplayLayout.Bands( _
                          lstWorkLog.ActiveRow.Band.Index).Columns("WorkorderNo"))
            ' This Status is the work order's status ID, aliased from Workorders.WorkStatus, not
            ' ShiftLog's own Status column.
            NewEntryForm.m_Status.Value = _
             lstWorkLog.ActiveRow.GetCellText( _
                     lstWorkLog.DisplayLayout.Bands( _
                         lstWorkLog.ActiveRow.Band.Index).Columns("Status"))
            NewEntryForm.m_Assets.Value = _
              lstWorkLog.ActiveRow.GetCellText( _
                      lstWorkLog.DisplayLayout.Bands( _
                          lstWorkLog.ActiveRow.Band.Index).Columns("Asset"))
            NewEntryForm.txtAssetNo.Value = _
             lstWorkLog.ActiveRow.GetCellText( _
                     lstWorkLog.DisplayLayout.Bands( _
                         lstWorkLog.ActiveRow.Band.Index).Columns("AssetDescription"))

            NewEntryForm.m_Done.Value = _
              lstWorkLog.ActiveRow.GetCellText( _
                      lstWorkLog.DisplayLayout.Bands( _
                          lstWorkLog.ActiveRow.Band.Index).Columns("Done"))
            NewEntryForm.m_FailureCode.Value = _
              lstWorkLog.ActiveRow.GetCellText( _
                      lstWorkLog.DisplayLayout.Bands( _
                          lstWorkLog.ActiveRow.Band.Index).Columns("FailureCode"))
            NewEntryForm.m_DownTime.Text = _
             lstWorkLog.ActiveRow.GetCellText( _
                     lstWorkLog.DisplayLayout.Bands( _
                         lstWorkLog.ActiveRow.Band.Index).Columns("DownTime"))
            NewEntryForm.m_Comments.Text = _
               lstWorkLog.ActiveRow.GetCellText( _
                       lstWorkLog.DisplayLayout.Bands( _
                           lstWorkLog.ActiveRow.Band.Index).Columns("Comments"))
            NewEntryForm.m_Location.Value = _
               lstWorkLog.ActiveRow.GetCellText( _
                       lstWorkLog.DisplayLayout.Bands( _
                           lstWorkLog.ActiveRow.Band.Index).Columns("LocationNo"))
            NewEntryForm.txtLocationDesc.Text = _
              lstWorkLog.ActiveRow.GetCellText( _
                      lstWorkLog.DisplayLayout.Bands( _
                          lstWorkLog.ActiveRow.Band.Index).Columns("LocationDescription"))

            NewEntryForm.m_DateStart.Text = _
               lstWorkLog.ActiveRow.GetCellText( _
                       lstWorkLog.DisplayLayout.Bands( _
                           lstWorkLog.ActiveRow.Band.Index).Columns("DateStart"))
            NewEntryForm.m_DateEnd.Text = _
               lstWorkLog.ActiveRow.GetCellText( _
                       lstWorkLog.DisplayLayout.Bands( _
                           lstWorkLog.ActiveRow.Band.Index).Columns("DateEnd"))
            'ID 
            NewEntryForm.m_ID.Text = _
               lstWorkLog.ActiveRow.GetCellText( _
                       lstWorkLog.DisplayLayout.Bands( _
                           lstWorkLog.ActiveRow.Band.Index).Columns("ID"))
            NewEntryForm.txtEmployeeName.Text = _
                 lstWorkLog.ActiveRow.GetCellText( _
                         lstWorkLog.DisplayLayout.Bands( _
                             lstWorkLog.ActiveRow.Band.Index).Columns("FirstName"))
            NewEntryForm.txtFailureCodeDesc.Text = _
                             lstWorkLog.ActiveRow.GetCellText( _
                                     lstWorkLog.DisplayLayout.Bands( _
                                         lstWorkLog.ActiveRow.Band.Index).Columns("FailureCauseDescription"))

            ' LaborCode is hidden in the grid but still present in the row, so its text can be
            ' read here.
            NewEntryForm.txtLaborId.Value = _
                 lstWorkLog.ActiveRow.GetCellText( _
                         lstWorkLog.DisplayLayout.Bands( _
                             lstWorkLog.ActiveRow.Band.Index).Columns("LaborCode"))
            NewEntryForm.txtProbDesc.Text = _
                   lstWorkLog.ActiveRow.GetCellText( _
                           lstWorkLog.DisplayLayout.Bands( _
                               lstWorkLog.ActiveRow.Band.Index).Columns("ProblemDescription"))

            ' Set after the fields are filled. With New Work Order disabled, the editor cannot
            ' start a new work order while in edit mode.
            NewEntryForm.WorkLogDB = WorkLogDB
            NewEntryForm.myWorkLogList = Me
            NewEntryForm.cmdNewWo.Enabled = False
            NewEntryForm.ShowDialog(Me)

        Catch ex As Exception
            MsgBox(" The following exception has occured : " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Work Log")
        End Try

    End Sub

    ''' <summary>
    ''' The guard skips the query until Load has run OpenDatabase and WorkLogDB exists.
    ''' </summary>
    Private Sub m_WorkDateTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_WorkDateTime.ValueChanged

        If Not WorkLogDB Is Nothing Then
            PopulateWorkLogList()
        End If

    End Sub

    ''' <summary>
    ''' Runs however the form closes. It clears the login and password boxes before showing the
    ''' login form again.
    ''' </summary>
    Private Sub frmWorkLogEntry_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        CloseDatabase()
        ' If this form is coming from LOGIN form
        If Not myLoginForm Is Nothing Then
            myLoginForm.txtPassword.Text = Nothing
            myLoginForm.txtLogin.Text = Nothing

            myLoginForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opened modeless, with the connection and this form as its back-reference. The search form
    ''' can therefore refill this grid through PopulateWorkLogListFromSearchScreen while both stay
    ''' open.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim myFrmSearchCat As New frmSearchCategory
        myFrmSearchCat.WorkLogDB = WorkLogDB
        myFrmSearchCat.myWorkLogEntry = Me
        myFrmSearchCat.Show()
    End Sub

    ''' <summary>
    ''' Runs the same SELECT as PopulateWorkLogList, but sqlq supplies all filtering and ordering,
    ''' appended after the FROM clause's trailing space. Passing " WHERE ShiftLog.Shift='A'" lists
    ''' shift A only. An empty string lists every row in no stated order.
    ''' </summary>
    Sub PopulateWorkLogListFromSearchScreen(ByVal sqlq As String)
        Dim sqlcmdtext As String

        sqlcmdtext = "SELECT ShiftLog.ID,ShiftLog.DT, ShiftLog.Shift,ShiftLog.Asset, assets.AssetDescription,ShiftLog.Comments,Workorders.ProblemDescription,ShiftLog.EmployeeNo, employees.FirstName,ShiftLog.Hours,ShiftLog.WorkorderNo, Workorders.WorkStatus as Status, workstatus.WorkStatus, ShiftLog.Done, ShiftLog.FailureCode,FailureCause.FailureCauseDescription, ShiftLog.DownTime, ShiftLog.LocationNo, location.LocationDescription, ShiftLog.DateStart, ShiftLog.DateEnd, ShiftLog.LaborCode " + _
                    "FROM " + _
                    "(((((ShiftLog " + _
                    "LEFT JOIN assets ON ShiftLog.Asset = assets.AssetNumber) " + _
                    "LEFT JOIN Workorders ON ShiftLog.WorkorderNo = Workorders.WorkorderNo) " + _
                    "LEFT JOIN employees ON ShiftLog.EmployeeNo = employees.EmployeeNO) " + _
                    "LEFT JOIN workstatus ON Workorders.WorkStatus = workstatus.WorkStatusID) " + _
                    "LEFT JOIN location ON ShiftLog.LocationNo = location.LocationNo) LEft Join FailureCause ON ShiftLog.FailureCode = FailureCause.FailureCauseCode "

        sqlcmdtext = sqlcmdtext + sqlq
        PopulateDatasetBySqlCommand(dtWorkLog, sqlcmdtext)

        ' The captions and layout copy those in PopulateWorkLogList, so a change to one should be
        ' made to both.
        dtWorkLog.Tables(0).Columns("Dt").Caption = "Date"
        dtWorkLog.Tables(0).Columns("EmployeeNo").Caption = "Employee No"
        dtWorkLog.Tables(0).Columns("WorkorderNo").Caption = "Work Order No"
        dtWorkLog.Tables(0).Columns("FailureCode").Caption = "Failure Code"
        dtWorkLog.Tables(0).Columns("FirstName").Caption = "Name"
        dtWorkLog.Tables(0).Columns("ProblemDescription").Caption = "Problem Desc"

        lstWorkLog.DataSource = dtWorkLog
        lstWorkLog.DisplayLayout.Bands(0).Columns("ID").Hidden = True
        lstWorkLog.DisplayLayout.Bands(0).Columns("LaborCode").Hidden = True
        lstWorkLog.DisplayLayout.Bands(0).Columns("Status").Hidden = True
        lstWorkLog.DisplayLayout.Bands(0).Columns("DateStart").Format = "G"
        lstWorkLog.DisplayLayout.Bands(0).Columns("DateEnd").Format = "G"
        lstWorkLog.DisplayLayout.Bands(0).Columns("Downtime").Format = "#,##0.00"
        lstWorkLog.DisplayLayout.Bands(0).Columns("Hours").Format = "#,##0.00"

        lstWorkLog.DisplayLayout.Bands(0).Columns("Shift").Width = 40
        lstWorkLog.DisplayLayout.Bands(0).Columns("DT").Width = 70
        lstWorkLog.DisplayLayout.Bands(0).Columns("Comments").Width = 200
        lstWorkLog.DisplayLayout.Bands(0).Columns("AssetDescription").Width = 150
        lstWorkLog.DisplayLayout.Bands(0).Columns("Done").Width = 40
    End Sub

    ''' <summary>
    ''' Exports the grid's current rows, with their formatting, to excelReport.xls in the
    ''' application's base directory, then starts Excel and opens that file.
    ''' </summary>
    Private Sub cmdExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportToExcel.Click
        Dim strAppPath As String
        Dim dirInfo As System.IO.DirectoryInfo
        strAppPath = System.AppDomain.CurrentDomain.BaseDirectory
        dirInfo = New System.IO.DirectoryInfo(strAppPath)

        UltraGridExcelExporter1.Export(lstWorkLog, dirInfo.FullName & "\excelReport.xls")

        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass()
        Dim workBook As Microsoft.Office.Interop.Excel.Workbook

        ExcelApp.Visible = True
        workBook = ExcelApp.Workbooks.Open(dirInfo.FullName & "\excelReport.xls")
        ExcelApp.Visible = True
        ' With UserControl True, Excel stays open under the user's control after this handler
        ' returns.
        ExcelApp.UserControl = True

    End Sub

    ''' <summary>
    ''' The menu's current check state decides the new value. Saving at once makes the choice
    ''' persist for the next Load.
    ''' </summary>
    Private Sub mnOverNonPm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnOverNonPm.Click
        If mnOverNonPm.Checked = True Then
            My.Settings.OverideNonPmDesc = 0
            My.Settings.Save()
            mnOverNonPm.Checked = False
        Else
            My.Settings.OverideNonPmDesc = 1
            My.Settings.Save()
            mnOverNonPm.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as mnOverNonPm, stored in OveridePmDesc.
    ''' </summary>
    Private Sub mnOverPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnOverPM.Click
        If mnOverPM.Checked = True Then
            My.Settings.OveridePmDesc = 0
            My.Settings.Save()
            mnOverPM.Checked = False
        Else
            My.Settings.OveridePmDesc = 1
            My.Settings.Save()
            mnOverPM.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same toggle, stored in DisableCloseWO and saved immediately.
    ''' </summary>
    Private Sub mnDisableCloseWO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDisableCloseWO.Click
        If mnDisableCloseWO.Checked = True Then
            My.Settings.DisableCloseWO = 0
            My.Settings.Save()
            mnDisableCloseWO.Checked = False
        Else
            My.Settings.DisableCloseWO = 1
            My.Settings.Save()
            mnDisableCloseWO.Checked = True
        End If
    End Sub
End Class

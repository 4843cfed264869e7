Imports Mono.Data.Sqlite

''' <summary>
''' Makes a work-order database file for a test from the stand-in schema, with a few rows, and reads
''' it back without going through the program.
''' </summary>
Friend Module TestDb

    ''' <summary>
    ''' Rows inserted without a column list must match every column of the schema's table in order,
    ''' since this text runs straight after the schema. The three work orders run 41, 40 and 39 with
    ''' dates falling a month each, and columns left out of a list stay at the schema's defaults.
    ''' </summary>
    Private Const SeedSql As String = "
INSERT INTO employees VALUES ('E1', 'Ali', 'ali', 'secret', '111', '222', '333', 25);
INSERT INTO employees VALUES ('E2', 'Siti', 'siti', 'pw2', NULL, NULL, NULL, 30);
INSERT INTO workstatus VALUES (1, 'Open'), (2, 'Closed'), (3, 'Cancelled');
INSERT INTO worktype VALUES (1, 'Breakdown'), (2, 'Preventive'), (3, 'General');
INSERT INTO worktrade VALUES (1, 'Electrical'), (2, 'Mechanical');
INSERT INTO workpriority VALUES (1, 'High');
INSERT INTO location VALUES ('L1', 'Plant Room'), ('L2', 'Workshop');
INSERT INTO failurecause VALUES ('FC1', 'Wear'), ('FC2', 'Overload');
INSERT INTO assets (AssetNumber, AssetDescription, Status, LocationNo) VALUES ('A1', 'Pump', 1, 'L1'), ('A2', 'Compressor', 1, 'L2');
INSERT INTO workorders (WorkorderNo, DateReceived, AssetNo, LocationNo, ProblemDescription, ActionTaken, FailureCauseCode, WorkType, WOTrade, WorkStatus, WorkPriority)
    VALUES ('0000000041', '2026-12-01 08:00:00', 'A1', 'L1', 'Leak', 'Seen', 'FC1', 1, 1, 1, 1);
INSERT INTO workorders (WorkorderNo, DateReceived, AssetNo, LocationNo, ProblemDescription, ActionTaken, WorkType, WOTrade, WorkStatus, WorkPriority, PMNo, PMType)
    VALUES ('0000000040', '2026-11-01 08:00:00', 'A2', 'L2', 'Service', '', 2, 2, 1, 1, 'PM1', '1');
INSERT INTO workorders (WorkorderNo, DateReceived, ProblemDescription, WorkType, WOTrade, WorkStatus, WorkPriority)
    VALUES ('0000000039', '2026-10-01 08:00:00', 'Old', 1, 1, 2, 1);
INSERT INTO PMSchedule VALUES ('PM1', '2', 3, 7, NULL, NULL);
INSERT INTO StockCode VALUES ('S1', 'Bearing', 12.5, 'A', 0), ('S2', 'Grease', 4, 'A', -1);
INSERT INTO Receive VALUES ('S1', 10);
INSERT INTO Return VALUES ('S1', 2);
INSERT INTO Adjustment VALUES ('S1', -1);
INSERT INTO Issue (StockNo, DateIssue, QtyIssue, WONo, Price3) VALUES ('S1', '2026-12-01 00:00:00', 4, '0000000041', 12.5);
INSERT INTO Direct (WoNo, Date, StockDesc, PRNo, Price, Qty) VALUES ('0000000041', '2026-12-01 00:00:00', 'Welding service', 'PO1', 50, 2);
"

    ''' <summary>A new database file: the schema, then the rows above unless empty is asked for.</summary>
    Friend Function Create(Optional ByVal withRows As Boolean = True) As String
        ' A new GUID in the name gives each call its own file in the temp folder, so one test's
        ' rows never reach another's.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "worklog-" & Guid.NewGuid().ToString("N") & ".mdb")
        ' The schema is found four folders above the running assembly's folder, so this only works
        ' while the test output stays that deep below the folder holding stubs.
        Dim schema As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "OleDb", "workorders.sql")
        ' SQLite creates the file at this path when the connection opens, since nothing exists
        ' there yet.
        Using connection As New SqliteConnection("Data Source=" & path)
            connection.Open()
            ' The schema and seed run as one multi-statement command; with withRows False only the
            ' schema runs, which leaves every table empty.
            Using command As New SqliteCommand(IO.File.ReadAllText(schema) & If(withRows, SeedSql, ""), connection)
                ' If any statement fails, this throws and no path is returned.
                command.ExecuteNonQuery()
            End Using
        End Using
        Return path
    End Function

    ''' <summary>The rows a query gives, as stored.</summary>
    Friend Function Rows(ByVal path As String, ByVal sql As String, ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using connection As New SqliteConnection("Data Source=" & path)
            connection.Open()
            Using command As New SqliteCommand(sql, connection)
                For Each value As Object In values
                    ' The parameters have no names, so they bind by position, in the order given,
                    ' to the query's placeholders.
                    command.Parameters.Add(New SqliteParameter With {.Value = value})
                Next
                ' Load reads every row of the reader into the table before the connection closes.
                table.Load(command.ExecuteReader())
            End Using
        End Using
        Return table
    End Function

    ''' <summary>The first value a query gives, as stored.</summary>
    Friend Function Value(ByVal path As String, ByVal sql As String, ParamArray values() As Object) As Object
        Dim table As DataTable = Rows(path, sql, values)
        ' No row gives Nothing, while a stored NULL in the first cell gives DBNull.Value, so a
        ' caller can tell the two apart.
        Return If(table.Rows.Count = 0, Nothing, table.Rows(0)(0))
    End Function
End Module

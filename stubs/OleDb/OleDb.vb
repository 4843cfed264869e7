' Stands in for the Access database engine (Jet / ACE) behind System.Data.OleDb, which Mono does not
' implement: the members the forms call, handing on to SQLite through Mono.Data.Sqlite. The database
' file is a SQLite file (made from workorders.sql beside this file); JetSql.vb turns the Access SQL the
' forms send into SQLite's and gives results the column types Jet would.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String = ""
        Friend Sqlite As SqliteConnection

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>
        ''' Opens the Data Source file with either provider. As with Jet, a missing file throws (none is
        ''' created) and so does a file that is not a database.
        ''' </summary>
        Public Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim path As String = If(builder.ContainsKey("Data Source"), CStr(builder("Data Source")), "")
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Could not find file '" & path & "'.", path)

            Dim head(15) As Byte
            Dim count As Integer
            Using file As IO.FileStream = IO.File.OpenRead(path)
                count = file.Read(head, 0, 16)
            End Using
            If count < 16 OrElse Text.Encoding.ASCII.GetString(head, 0, 15) <> "SQLite format 3" Then
                Throw New InvalidOperationException("Unrecognized database format '" & path & "'.")
            End If

            JetSql.RegisterFunctions()
            Dim connection As New SqliteConnection("Data Source=" & path & ";FailIfMissing=True")
            connection.Open()
            Sqlite = connection
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>
        ''' Tables only: a row per user table whose name matches restrictions(2) without regard to case
        ''' (every user table when it is Nothing).
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim command As New OleDbCommand("SELECT NULL AS TABLE_CATALOG, NULL AS TABLE_SCHEMA, name AS TABLE_NAME, 'TABLE' AS TABLE_TYPE " &
                "FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite!_%' ESCAPE '!' AND (? IS NULL OR name = ? COLLATE NOCASE)", Me)
            Dim name As Object = If(restrictions IsNot Nothing AndAlso restrictions.Length > 2, restrictions(2), Nothing)
            command.Parameters.AddWithValue("?", name)
            command.Parameters.AddWithValue("?", name)
            Dim table As New DataTable("Tables")
            command.Fill(table)
            Return table
        End Function
    End Class

    ''' <summary>
    ''' The values bind to the ? marks in the order they are added; their names are not used.
    ''' </summary>
    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New Collections.Generic.List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String = ""
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Friend Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = Prepare("ExecuteNonQuery")
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The first column of the first row, typed as Fill types it; Nothing when there is no row.
        ''' </summary>
        Public Function ExecuteScalar() As Object
            Dim table As New DataTable
            If Fill(table, "ExecuteScalar") = 0 Then Return Nothing
            Return table.Rows(0)(0)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private Function Prepare(ByVal method As String) As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            End If
            Dim command As New SqliteCommand(JetSql.Translate(CommandText), Connection.Sqlite)
            For Each value As Object In Parameters.Values
                command.Parameters.Add(New SqliteParameter With {.Value = JetSql.ToStored(value)})
            Next
            Return command
        End Function

        ''' <summary>
        ''' Adds the result rows to table, unchanged (accepted), adding the columns it lacks; the row count.
        ''' </summary>
        Friend Function Fill(ByVal table As DataTable, Optional ByVal method As String = "Fill") As Integer
            Dim names() As String
            Dim types() As Type
            Dim rows As New Collections.Generic.List(Of Object())
            Using command As SqliteCommand = Prepare(method), reader As SqliteDataReader = command.ExecuteReader()
                ReDim names(reader.FieldCount - 1), types(reader.FieldCount - 1)
                For i As Integer = 0 To names.Length - 1
                    names(i) = reader.GetName(i)
                    types(i) = JetSql.DeclaredType(reader.GetDataTypeName(i))
                Next
                While reader.Read()
                    Dim values(names.Length - 1) As Object
                    For i As Integer = 0 To names.Length - 1
                        If reader.IsDBNull(i) Then
                            values(i) = DBNull.Value
                        ElseIf types(i) Is GetType(Date) Then
                            values(i) = reader.GetString(i)
                        Else
                            values(i) = reader.GetValue(i)
                        End If
                    Next
                    rows.Add(values)
                End While
            End Using

            Dim ordinals(names.Length - 1) As Integer
            For i As Integer = 0 To names.Length - 1
                If types(i) Is Nothing Then types(i) = JetSql.ComputedType(rows, i)
                If Not table.Columns.Contains(names(i)) Then table.Columns.Add(names(i), types(i))
                ordinals(i) = table.Columns.IndexOf(names(i))
            Next
            table.BeginLoadData()
            For Each values As Object() In rows
                Dim row(table.Columns.Count - 1) As Object
                For i As Integer = 0 To names.Length - 1
                    row(ordinals(i)) = JetSql.ToType(values(i), table.Columns(ordinals(i)).DataType)
                Next
                table.LoadDataRow(row, True)
            Next
            table.EndLoadData()
            Return rows.Count
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>
        ''' Fills the DataSet's first table (made when there is none), opening a closed connection for
        ''' the time it takes.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim connection As OleDbConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = connection.State = ConnectionState.Closed
            If wasClosed Then connection.Open()
            Try
                If dataSet.Tables.Count = 0 Then dataSet.Tables.Add("Table")
                Return SelectCommand.Fill(dataSet.Tables(0))
            Finally
                If wasClosed Then connection.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

' Stands in for the Access database engine's SQL dialect and types (part of the OleDb stand-in in
' OleDb.vb): turns the Access SQL the forms send into SQLite's, stores values as Jet-shaped text and
' numbers, types result columns as Jet would, and supplies Format, DateAdd and the & and + operators of
' Access SQL as SQLite functions.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql
        ''' <summary>How a date is stored: text that sorts and compares in date order.</summary>
        Friend Const StoredDate As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly StoredForms() As String = {StoredDate, "yyyy-MM-dd"}
        ''' <summary>#...# literals are month first, as the forms write them.</summary>
        Private Shared ReadOnly LiteralForms() As String = {"MM-dd-yyyy hh:mm tt", "MM-dd-yyyy", "M/d/yyyy", "M/d/yyyy h:mm:ss tt", "M/d/yyyy H:mm:ss"}
        Private Shared registered As Boolean

        Friend Shared Sub RegisterFunctions()
            If registered Then Return
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            SqliteFunction.RegisterFunction(GetType(JetDateAdd))
            SqliteFunction.RegisterFunction(GetType(JetConcat))
            SqliteFunction.RegisterFunction(GetType(JetPlus))
            registered = True
        End Sub

        ''' <summary>A parameter value as stored: dates as text, Yes/No as -1 and 0.</summary>
        Friend Shared Function ToStored(ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            If TypeOf value Is Date Then Return CDate(value).ToString(StoredDate, CultureInfo.InvariantCulture)
            If TypeOf value Is Boolean Then Return If(CBool(value), -1, 0)
            If TypeOf value Is Decimal Then Return CDbl(value)
            Return value
        End Function

        ''' <summary>Stored date text: the stored form, else as the current culture writes dates.</summary>
        Friend Shared Function ParseDate(ByVal text As String) As Date
            Dim result As Date
            If Date.TryParseExact(text, StoredForms, CultureInfo.InvariantCulture, DateTimeStyles.None, result) Then Return result
            Return Date.Parse(text, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>The column type Jet gives a declared type; Nothing for a computed column.</summary>
        Friend Shared Function DeclaredType(ByVal declared As String) As Type
            Dim name As String = declared.Split("("c)(0).Trim().ToUpperInvariant()
            Select Case name
                Case ""
                    Return Nothing
                Case "DATE", "DATETIME"
                    Return GetType(Date)
                Case "DOUBLE", "NUMBER", "CURRENCY", "FLOAT", "REAL", "SINGLE"
                    Return GetType(Double)
                Case "INTEGER", "INT", "LONG", "COUNTER", "AUTOINCREMENT"
                    Return GetType(Integer)
                Case "YESNO", "BIT"
                    Return GetType(Boolean)
                Case Else
                    Return GetType(String)
            End Select
        End Function

        ''' <summary>
        ''' A computed column's type, from its values: whole numbers, numbers, dates or text; Object when
        ''' it has no values, so a later fill of the same table keeps the values' own type.
        ''' </summary>
        Friend Shared Function ComputedType(ByVal rows As Collections.Generic.List(Of Object()), ByVal column As Integer) As Type
            Dim whole, number, dates, text As Boolean
            Dim big As Boolean
            Dim parsed As Date
            For Each row As Object() In rows
                Dim value As Object = row(column)
                If TypeOf value Is Long Then
                    whole = True
                    big = big OrElse CLng(value) > Integer.MaxValue OrElse CLng(value) < Integer.MinValue
                ElseIf TypeOf value Is Double Then
                    number = True
                ElseIf TypeOf value Is String Then
                    If Date.TryParseExact(CStr(value), StoredDate, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then dates = True Else text = True
                End If
            Next
            If Not (whole OrElse number OrElse dates OrElse text) Then Return GetType(Object)
            If text OrElse (dates AndAlso (whole OrElse number)) Then Return GetType(String)
            If dates Then Return GetType(Date)
            If number Then Return GetType(Double)
            Return If(big, GetType(Long), GetType(Integer))
        End Function

        Friend Shared Function ToType(ByVal value As Object, ByVal type As Type) As Object
            If IsDBNull(value) OrElse value.GetType() Is type OrElse type Is GetType(Object) Then Return value
            If type Is GetType(Date) AndAlso TypeOf value Is String Then Return ParseDate(CStr(value))
            Return Convert.ChangeType(value, type, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Access SQL to SQLite, outside string literals: #date# literals, Now, SELECT Top n, the &amp; and
        ''' + operators, and CREATE TABLE's AUTOINCREMENT / COUNTER keys and text columns (compared
        ''' without regard to case, as Jet compares).
        ''' </summary>
        Friend Shared Function Translate(ByVal sql As String) As String
            Dim t As Collections.Generic.List(Of String) = Tokenize(sql)
            Dim limit As String = Nothing
            Dim create As Boolean = Matches(t, Skip(t, -1, 1), "CREATE")
            For k As Integer = 0 To t.Count - 1
                If Matches(t, k, "Now") Then
                    t(k) = "'" & Now.ToString(StoredDate, CultureInfo.InvariantCulture) & "'"
                    Dim open As Integer = Skip(t, k, 1)
                    If Matches(t, open, "(") AndAlso Matches(t, Skip(t, open, 1), ")") Then Blank(t, k + 1, Skip(t, open, 1))
                ElseIf Matches(t, k, "Top") AndAlso (Matches(t, Skip(t, k, -1), "SELECT") OrElse Matches(t, Skip(t, k, -1), "DISTINCT")) Then
                    Dim n As Integer = Skip(t, k, 1)
                    limit = t(n)
                    Blank(t, k, Skip(t, n, 1) - 1)
                ElseIf create AndAlso (Matches(t, k, "AUTOINCREMENT") OrElse Matches(t, k, "COUNTER")) Then
                    Dim primary As Integer = Skip(t, k, 1)
                    If Matches(t, primary, "PRIMARY") AndAlso Matches(t, Skip(t, primary, 1), "KEY") Then Blank(t, k + 1, Skip(t, primary, 1))
                    t(k) = "INTEGER PRIMARY KEY AUTOINCREMENT"
                ElseIf create AndAlso (Matches(t, k, "VARCHAR") OrElse Matches(t, k, "TEXT") OrElse Matches(t, k, "CHAR") OrElse Matches(t, k, "MEMO")) Then
                    Dim last As Integer = k
                    If Matches(t, Skip(t, k, 1), "(") Then last = t.IndexOf(")", k)
                    t(last) &= " COLLATE NOCASE"
                End If
            Next
            Operators(t, "+", "JetPlus", " + - * / \ ^ mod ", " * / \ ^ ")
            Operators(t, "&", "JetConcat", " + - * / \ ^ mod ", " + - * / \ ^ mod ")
            Dim result As String = String.Concat(t)
            If limit IsNot Nothing Then result = result.TrimEnd(" "c, ";"c, ControlChars.Cr, ControlChars.Lf) & " LIMIT " & limit
            Return result
        End Function

        ''' <summary>
        ''' Turns "a op b" into "fn(a, b)" where a and b are single terms (names, ?, literals or calls
        ''' already made) and no neighbouring operator binds tighter; left to right, so chains nest.
        ''' </summary>
        Private Shared Sub Operators(ByVal t As Collections.Generic.List(Of String), ByVal op As String, ByVal fn As String, ByVal tighterBefore As String, ByVal tighterAfter As String)
            For k As Integer = 0 To t.Count - 1
                If t(k) <> op Then Continue For
                Dim a As Integer = Skip(t, k, -1), b As Integer = Skip(t, k, 1)
                If Not (IsTerm(t, a) AndAlso IsTerm(t, b)) Then Continue For
                If tighterBefore.Contains(" " & Token(t, Skip(t, a, -1)).ToLowerInvariant() & " ") Then Continue For
                If tighterAfter.Contains(" " & Token(t, Skip(t, b, 1)).ToLowerInvariant() & " ") Then Continue For
                t(a) = fn & "(" & t(a) & ", " & t(b) & ")"
                Blank(t, a + 1, b)
            Next
        End Sub

        Private Shared Function IsTerm(ByVal t As Collections.Generic.List(Of String), ByVal k As Integer) As Boolean
            Dim s As String = Token(t, k)
            Return s <> "" AndAlso (IsWordChar(s(0)) OrElse "['?".Contains(s(0)))
        End Function

        Private Shared Function Tokenize(ByVal sql As String) As Collections.Generic.List(Of String)
            Dim t As New Collections.Generic.List(Of String)
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If Char.IsWhiteSpace(c) Then
                    While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                        j += 1
                    End While
                ElseIf c = "'"c Then
                    Do
                        j = sql.IndexOf("'"c, j) + 1
                        If j = 0 Then j = sql.Length
                        If j < sql.Length AndAlso sql(j) = "'"c Then j += 1 Else Exit Do
                    Loop
                ElseIf c = "#"c Then
                    j = sql.IndexOf("#"c, j) + 1
                    If j = 0 Then Throw New InvalidOperationException("Syntax error in date in query expression '" & sql.Substring(i) & "'.")
                    ' Jet reads a literal month first with "/" or "-", whatever the machine's culture.
                    Dim text As String = sql.Substring(i + 1, j - i - 2).Trim(), literal As Date
                    If Not Date.TryParseExact(text, LiteralForms, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, literal) Then
                        Throw New InvalidOperationException("Syntax error in date in query expression '" & sql.Substring(i) & "'.")
                    End If
                    t.Add("'" & literal.ToString(StoredDate, CultureInfo.InvariantCulture) & "'")
                    i = j
                    Continue While
                ElseIf c = "["c OrElse IsWordChar(c) Then
                    ' A name with its qualifiers: assets.AssetNumber, [Direct].[StockDesc], 2.5.
                    j = i
                    Do
                        If sql(j) = "["c Then
                            j = sql.IndexOf("]"c, j) + 1
                            If j = 0 Then j = sql.Length
                        Else
                            While j < sql.Length AndAlso IsWordChar(sql(j))
                                j += 1
                            End While
                        End If
                        If j + 1 < sql.Length AndAlso sql(j) = "."c AndAlso (sql(j + 1) = "["c OrElse IsWordChar(sql(j + 1))) Then j += 1 Else Exit Do
                    Loop
                End If
                t.Add(sql.Substring(i, j - i))
                i = j
            End While
            Return t
        End Function

        Private Shared Function IsWordChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c
        End Function

        ''' <summary>The index of the next token from k in direction d that is not blank.</summary>
        Private Shared Function Skip(ByVal t As Collections.Generic.List(Of String), ByVal k As Integer, ByVal d As Integer) As Integer
            k += d
            While k >= 0 AndAlso k < t.Count AndAlso t(k).Trim() = ""
                k += d
            End While
            Return k
        End Function

        Private Shared Function Token(ByVal t As Collections.Generic.List(Of String), ByVal k As Integer) As String
            Return If(k >= 0 AndAlso k < t.Count, t(k), "")
        End Function

        Private Shared Function Matches(ByVal t As Collections.Generic.List(Of String), ByVal k As Integer, ByVal word As String) As Boolean
            Return String.Equals(Token(t, k), word, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Shared Sub Blank(ByVal t As Collections.Generic.List(Of String), ByVal first As Integer, ByVal last As Integer)
            For k As Integer = first To Math.Min(last, t.Count - 1)
                t(k) = ""
            Next
        End Sub
    End Class

    ''' <summary>Access's Format(value, pattern); numbers and dates given as text are read as such first.</summary>
    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim value As Object = args(0)
            If IsDBNull(value) Then Return DBNull.Value
            If TypeOf value Is String AndAlso IsNumeric(value) Then
                value = CDbl(value)
            ElseIf TypeOf value Is String AndAlso IsDate(value) Then
                value = JetSql.ParseDate(CStr(value))
            End If
            Return Strings.Format(value, If(IsDBNull(args(1)), "", CStr(args(1))))
        End Function
    End Class

    ''' <summary>Access's DateAdd(interval, number, date), giving a stored date.</summary>
    <SqliteFunction(Name:="DateAdd", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateAdd
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
            Dim start As Date = If(TypeOf args(2) Is String, JetSql.ParseDate(CStr(args(2))), Date.FromOADate(CDbl(args(2))))
            Return JetSql.ToStored(DateAndTime.DateAdd(CStr(args(0)), CDbl(args(1)), start))
        End Function
    End Class

    ''' <summary>Access's a &amp; b: text joined, Null counting as empty (Null only when both are).</summary>
    <SqliteFunction(Name:="JetConcat", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetConcat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) AndAlso IsDBNull(args(1)) Then Return DBNull.Value
            Return If(IsDBNull(args(0)), "", CStr(args(0))) & If(IsDBNull(args(1)), "", CStr(args(1)))
        End Function
    End Class

    ''' <summary>Access's a + b: two texts are joined, otherwise added as numbers; Null if either is.</summary>
    <SqliteFunction(Name:="JetPlus", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetPlus
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            If TypeOf args(0) Is String AndAlso TypeOf args(1) Is String Then Return CStr(args(0)) & CStr(args(1))
            If TypeOf args(0) Is Long AndAlso TypeOf args(1) Is Long Then Return CLng(args(0)) + CLng(args(1))
            Return CDbl(args(0)) + CDbl(args(1))
        End Function
    End Class

End Namespace

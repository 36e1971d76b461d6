' Part of the stand-in for the Jet 4.0 and sqloledb providers (see Connection.vb): what Access and
' SQL Server do with the programs' SQL that SQLite doesn't, done before SQLite sees it.
' - ? parameters bind by position; the names given to them ("@Docno", "?") are ignored.
' - Jet date literals #MM/dd/yyyy# become date text; Yes/No/True/False are 1/0, YesNo is BIT.
' - The T-SQL owner prefix dbo. is dropped; EXEC sp_tables lists tables or views (sqloledb).
' - / divides as a real number, Month() and Year() read a date.
' - A string written into or compared with a DATETIME column ('01/31/2010', '20100131', a
'   parameter holding such text) is converted, as Jet and SQL Server convert it.
' Every date is stored and compared as text 'yyyy-MM-dd HH:mm:ss', so =, Between and Order By work.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace OleDbEngine

    Friend Module Dialect

        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>The date texts read as dates: US month/day/year (Jet, SQL Server us_english),
        ''' the SQL Server yyyyMMdd form and the ISO forms.</summary>
        Private ReadOnly DateForms As String() = {
            "M/d/yyyy", "M/d/yyyy H:mm", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm tt", "M/d/yyyy h:mm:ss tt",
            "yyyyMMdd", "yyyyMMdd H:mm", "yyyyMMdd H:mm:ss",
            "yyyy-M-d", "yyyy-M-d H:mm", "yyyy-M-d H:mm:ss", "yyyy-M-d H:mm:ss.FFFFFFF",
            "yyyy-M-dTH:mm:ss", "yyyy-M-dTH:mm:ss.FFFFFFF", "yyyy/M/d", "yyyy/M/d H:mm:ss"}

        Private Enum Kind
            Space
            Word
            Text
            DateLiteral
            Parameter
            Symbol
        End Enum

        Private Class Token
            Public Kind As Kind
            Public Value As String
            Public Index As Integer    ' the parameter's position, for Kind.Parameter
            Public IsDate As Boolean   ' a value written into or compared with a DATETIME column
        End Class

        Friend Function ParseDate(ByVal text As String, ByRef value As DateTime) As Boolean
            Return DateTime.TryParseExact(text.Trim(), DateForms, CultureInfo.InvariantCulture,
                                          DateTimeStyles.None, value)
        End Function

        Friend Function ChangesSchema(ByVal sql As String) As Boolean
            Return Regex.IsMatch(sql, "^\s*(create|alter|drop)\b", RegexOptions.IgnoreCase)
        End Function

        Friend Function TablesQuery(ByVal tableType As String) As String
            Dim type As String = If(String.Equals(tableType, "VIEW", StringComparison.OrdinalIgnoreCase), "VIEW", "TABLE")
            Return "SELECT name AS TABLE_NAME, '" & type & "' AS TABLE_TYPE FROM sqlite_master" &
                   " WHERE type = '" & type.ToLowerInvariant() & "' AND name NOT LIKE 'sqlite%' ORDER BY name"
        End Function

        ''' <summary>The SQLite command for a statement of the programs, with its values bound.</summary>
        Friend Function Prepare(ByVal connection As JetConnection, ByVal sql As String, ByVal values As IList(Of Object)) As SqliteCommand
            Dim command As SqliteCommand = connection.Database.Sqlite.CreateCommand()
            Dim procedure As Match = Regex.Match(sql, "^\s*EXEC(UTE)?\s+sp_tables\b.*?'(\w+)'", RegexOptions.IgnoreCase)
            If procedure.Success AndAlso connection.IsSqlServer Then
                command.CommandText = TablesQuery(procedure.Groups(2).Value)
                Return command
            End If
            Dim tokens As List(Of Token) = Tokenize(sql)
            MarkDates(tokens, DateColumns(connection.Database))
            Dim text As New StringBuilder()
            Dim count As Integer = 0
            For Each t As Token In tokens
                Select Case t.Kind
                    Case Kind.Parameter
                        If t.Index >= values.Count Then
                            Throw New JetException("No value given for one or more required parameters.")
                        End If
                        Dim value As Object = values(t.Index)
                        If t.IsDate AndAlso TypeOf value Is String Then value = ToDate(CStr(value))
                        If TypeOf value Is DateTime Then value = CDate(value).ToString(DateFormat, CultureInfo.InvariantCulture)
                        If value Is Nothing Then value = DBNull.Value
                        command.Parameters.Add(New SqliteParameter() With {.Value = value})
                        text.Append("?")
                    Case Kind.DateLiteral
                        text.Append("'").Append(ToDate(t.Value.Trim("#"c))).Append("'")
                    Case Kind.Text
                        If t.IsDate Then
                            text.Append("'").Append(ToDate(t.Value.Substring(1, t.Value.Length - 2).Replace("''", "'"))).Append("'")
                        Else
                            text.Append(t.Value)
                        End If
                    Case Else
                        text.Append(t.Value)
                End Select
            Next
            command.CommandText = text.ToString()
            Return command
        End Function

        Private Function ToDate(ByVal text As String) As String
            Dim value As DateTime
            If Not ParseDate(text, value) Then
                Throw New JetException("Data type mismatch in criteria expression.")
            End If
            Return value.ToString(DateFormat, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The statement in tokens, with dbo., Yes/No/True/False, YesNo and / rewritten.</summary>
        Private Function Tokenize(ByVal sql As String) As List(Of Token)
            Dim tokens As New List(Of Token)
            Dim parameters As Integer = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim t As New Token()
                Dim start As Integer = i
                If Char.IsWhiteSpace(c) Then
                    While i < sql.Length AndAlso Char.IsWhiteSpace(sql(i)) : i += 1 : End While
                    t.Kind = Kind.Space
                ElseIf Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c Then
                    While i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c) : i += 1 : End While
                    t.Kind = Kind.Word
                ElseIf c = "'"c OrElse c = """"c OrElse c = "#"c OrElse c = "["c Then
                    Dim close As Char = If(c = "["c, "]"c, c)
                    i += 1
                    Do While i < sql.Length
                        If sql(i) = close Then
                            If c = "'"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c Then
                                i += 1
                            Else
                                Exit Do
                            End If
                        End If
                        i += 1
                    Loop
                    i = Math.Min(i + 1, sql.Length)
                    t.Kind = If(c = "'"c, Kind.Text, If(c = "#"c, Kind.DateLiteral, Kind.Word))
                ElseIf c = "?"c Then
                    i += 1
                    t.Kind = Kind.Parameter
                    t.Index = parameters
                    parameters += 1
                Else
                    i += 1
                    If i < sql.Length AndAlso (c = "<"c OrElse c = ">"c OrElse c = "!"c) AndAlso (sql(i) = "="c OrElse sql(i) = ">"c) Then i += 1
                    t.Kind = Kind.Symbol
                End If
                t.Value = sql.Substring(start, i - start)
                tokens.Add(t)
            End While

            Dim n As List(Of Token) = Significant(tokens)
            For k As Integer = 0 To n.Count - 1
                Dim t As Token = n(k)
                Dim before As String = If(k > 0, n(k - 1).Value, "")
                Dim after As String = If(k + 1 < n.Count, n(k + 1).Value, "")
                If t.Kind = Kind.Word AndAlso before <> "." AndAlso after <> "(" AndAlso after <> "." Then
                    Select Case t.Value.ToUpperInvariant()
                        Case "YES", "TRUE" : t.Value = "1"
                        Case "NO", "FALSE" : t.Value = "0"
                        Case "YESNO" : t.Value = "BIT"
                    End Select
                ElseIf t.Kind = Kind.Word AndAlso after = "." AndAlso String.Equals(t.Value, "dbo", StringComparison.OrdinalIgnoreCase) Then
                    t.Value = ""
                    n(k + 1).Value = ""
                ElseIf t.Kind = Kind.Symbol AndAlso t.Value = "/" Then
                    t.Value = "*1.0/"
                End If
            Next
            Return tokens
        End Function

        Private Function Significant(ByVal tokens As List(Of Token)) As List(Of Token)
            Return tokens.FindAll(Function(t) t.Kind <> Kind.Space)
        End Function

        ''' <summary>The names of the database's DATETIME columns (of every table and view).</summary>
        Private Function DateColumns(ByVal database As SharedDatabase) As HashSet(Of String)
            If database.DateColumns IsNot Nothing Then Return database.DateColumns
            Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim objects As New List(Of String)
            Using command As SqliteCommand = database.Sqlite.CreateCommand()
                command.CommandText = "SELECT name FROM sqlite_master WHERE type IN ('table', 'view')"
                Using reader As SqliteDataReader = command.ExecuteReader()
                    While reader.Read() : objects.Add(reader.GetString(0)) : End While
                End Using
                For Each name As String In objects
                    command.CommandText = "PRAGMA table_info(""" & name.Replace("""", """""") & """)"
                    Using reader As SqliteDataReader = command.ExecuteReader()
                        While reader.Read()
                            Dim type As String = reader.GetValue(2).ToString().ToUpperInvariant()
                            If type.Contains("DATE") OrElse type.Contains("TIME") Then names.Add(reader.GetValue(1).ToString())
                        End While
                    End Using
                Next
            End Using
            database.DateColumns = names
            Return names
        End Function

        ''' <summary>
        ''' Marks the string literals and parameters that go into a DATETIME column or are compared
        ''' with one: col = x, x = col (also &lt;&gt; &lt; &gt; &lt;= &gt;=), col Between x And y,
        ''' x Between col And col, and the values of Insert Into t (col, ...) Values (x, ...).
        ''' </summary>
        Private Sub MarkDates(ByVal tokens As List(Of Token), ByVal dateColumns As HashSet(Of String))
            Dim n As List(Of Token) = Significant(tokens).FindAll(Function(t) t.Value.Length > 0)
            Dim isColumn = Function(k As Integer) k >= 0 AndAlso k < n.Count AndAlso n(k).Kind = Kind.Word AndAlso dateColumns.Contains(n(k).Value.Trim("["c, "]"c))
            ' The column word starting at k, past a table name: T.col
            Dim columnAt = Function(k As Integer) If(k + 2 < n.Count AndAlso n(k + 1).Value = ".", k + 2, k)
            Dim word = Function(k As Integer) If(k >= 0 AndAlso k < n.Count, n(k).Value.ToUpperInvariant(), "")
            Dim isCompare = Function(k As Integer) Array.IndexOf(New String() {"=", "<>", "<", ">", "<=", ">=", "!="}, word(k)) >= 0
            For k As Integer = 0 To n.Count - 1
                If n(k).Kind <> Kind.Text AndAlso n(k).Kind <> Kind.Parameter Then Continue For
                If (isCompare(k - 1) AndAlso isColumn(k - 2)) OrElse
                   (isCompare(k + 1) AndAlso isColumn(columnAt(k + 2))) OrElse
                   (word(k - 1) = "BETWEEN" AndAlso isColumn(k - 2)) OrElse
                   (word(k - 1) = "AND" AndAlso word(k - 3) = "BETWEEN" AndAlso isColumn(k - 4)) OrElse
                   (word(k + 1) = "BETWEEN" AndAlso isColumn(columnAt(k + 2))) Then
                    n(k).IsDate = True
                End If
            Next
            ' Insert Into t (c1, c2, ...) Values (v1, v2, ...): each single value takes its column.
            If word(0) <> "INSERT" Then Return
            Dim open As Integer = n.FindIndex(Function(t) t.Value = "(")
            Dim values As Integer = n.FindIndex(Function(t) t.Value.ToUpperInvariant() = "VALUES")
            If open < 0 OrElse values < open Then Return
            Dim columns As New List(Of Boolean)
            For k As Integer = open + 1 To values - 1
                If n(k).Kind = Kind.Word Then columns.Add(isColumn(k))
            Next
            Dim item As Integer = 0
            Dim depth As Integer = 0
            Dim first As Integer = values + 2
            For k As Integer = values + 2 To n.Count - 1
                Dim v As String = n(k).Value
                If v = "(" Then depth += 1
                If (v = "," OrElse v = ")") AndAlso depth = 0 Then
                    If k - first = 1 AndAlso item < columns.Count AndAlso columns(item) Then
                        If n(first).Kind = Kind.Text OrElse n(first).Kind = Kind.Parameter Then n(first).IsDate = True
                    End If
                    item += 1
                    first = k + 1
                    If v = ")" Then Exit For
                End If
                If v = ")" Then depth -= 1
            Next
        End Sub

        ''' <summary>Month(date) as Access and SQL Server give it.</summary>
        <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Public Class MonthFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                Dim value As DateTime
                If args(0) Is Nothing OrElse IsDBNull(args(0)) OrElse Not ParseDate(args(0).ToString(), value) Then Return DBNull.Value
                Return value.Month
            End Function
        End Class

        ''' <summary>Year(date) as Access and SQL Server give it.</summary>
        <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Public Class YearFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                Dim value As DateTime
                If args(0) Is Nothing OrElse IsDBNull(args(0)) OrElse Not ParseDate(args(0).ToString(), value) Then Return DBNull.Value
                Return value.Year
            End Function
        End Class

    End Module

End Namespace

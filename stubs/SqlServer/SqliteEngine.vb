' Stand-in for Microsoft SQL Server, which can't run here. It speaks just the TDS that Mono's SqlClient
' sends for SSData (TordeVio) and hands the SQL to SQLite (Mono.Data.Sqlite), one file per database.
' This file: runs a batch on the connection's SQLite file and writes result sets, row counts and errors.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class SqliteEngine
    Private ReadOnly conn As SqliteConnection

    ' SqlCommandBuilder / FillSchema wrap their SELECT in these; they are not SQLite's, so they are taken out.
    Private Shared ReadOnly SetOption As New Regex("\bSET\s+(FMTONLY|NO_BROWSETABLE)\s+(ON|OFF)\b", RegexOptions.IgnoreCase)

    Private Class Statement
        Public Sql As String
        Public FmtOnly As Boolean
        Public Browse As Boolean
    End Class

    Public Sub New(ByVal file As String)
        conn = New SqliteConnection("Data Source=" & file & ";Version=3;")
        conn.Open()
        Using cmd As SqliteCommand = conn.CreateCommand()
            cmd.CommandText = "PRAGMA journal_mode=WAL; PRAGMA busy_timeout=10000;"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Close()
        conn.Close()
    End Sub

    Public Sub Begin()
        Exec("BEGIN")
    End Sub

    Public Sub Commit()
        Exec("COMMIT")
    End Sub

    Public Sub Rollback()
        Try
            Exec("ROLLBACK")
        Catch
            ' nothing was open
        End Try
    End Sub

    Private Sub Exec(ByVal sql As String)
        Using cmd As SqliteCommand = conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Runs a batch (or the statement of an sp_executesql) and writes the reply tokens.</summary>
    Public Sub Execute(ByVal sql As String, ByVal params As List(Of KeyValuePair(Of String, Object)), ByVal w As TdsWriter)
        ' The SQL reaches SQLite as written, apart from the SET FMTONLY and SET NO_BROWSETABLE
        ' statements taken out, so T-SQL syntax or functions that SQLite lacks fail here although
        ' SQL Server would run them.
        Dim statements As List(Of Statement) = Split(sql)
        If statements.Count = 0 Then
            w.Done(0, 0)
            Return
        End If
        For i As Integer = 0 To statements.Count - 1
            Dim more As Integer = If(i < statements.Count - 1, &H1, 0)
            Try
                ' Each statement's reply is built apart, so that a failure halfway leaves no half result set.
                Dim part As New TdsWriter
                Run(statements(i), params, part, more)
                w.Raw(part.ToArray())
            Catch ex As Exception
                ' Every failure is reported as error 50000, severity 16, with SQLite's text, where
                ' SQL Server gives each kind of error its own number (such as 2627 for a duplicate
                ' key), so client code that tests error numbers never sees them.
                w.ErrorToken(50000, 16, ErrorText(ex))
                w.Done(&H2, 0)
                Return
            End Try
        Next
    End Sub

    ''' <summary>SQLite's own message: Mono.Data.Sqlite puts a line with the result code's name before it.</summary>
    Private Shared Function ErrorText(ByVal ex As Exception) As String
        Dim lines As String() = ex.Message.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        If TypeOf ex Is SqliteException AndAlso lines.Length > 1 Then Return lines(lines.Length - 1)
        Return ex.Message
    End Function

    ''' <summary>Cuts a batch into statements at ';' (outside quotes, brackets and comments) and takes the
    ''' SET FMTONLY / SET NO_BROWSETABLE statements out, remembering their state for the statements after.</summary>
    Private Function Split(ByVal sql As String) As List(Of Statement)
        Dim result As New List(Of Statement)
        Dim fmtOnly As Boolean = False
        Dim browse As Boolean = False
        Dim pos As Integer = 0
        For Each m As Match In SetOption.Matches(sql)
            AddStatements(sql.Substring(pos, m.Index - pos), fmtOnly, browse, result)
            Dim isOn As Boolean = m.Groups(2).Value.ToUpperInvariant() = "ON"
            If m.Groups(1).Value.ToUpperInvariant() = "FMTONLY" Then fmtOnly = isOn Else browse = isOn
            pos = m.Index + m.Length
        Next
        AddStatements(sql.Substring(pos), fmtOnly, browse, result)
        Return result
    End Function

    Private Sub AddStatements(ByVal text As String, ByVal fmtOnly As Boolean, ByVal browse As Boolean, ByVal result As List(Of Statement))
        Dim start As Integer = 0
        Dim i As Integer = 0
        While i < text.Length
            Dim c As Char = text(i)
            If c = "'"c OrElse c = """"c OrElse c = "["c Then
                Dim close As Char = If(c = "["c, "]"c, c)
                i = text.IndexOf(close, i + 1)
                If i < 0 Then i = text.Length
            ElseIf c = "-"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = "-"c Then
                i = text.IndexOf(ControlChars.Lf, i)
                If i < 0 Then i = text.Length
            ElseIf c = "/"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = "*"c Then
                i = text.IndexOf("*/", i + 2, StringComparison.Ordinal)
                If i < 0 Then i = text.Length Else i += 1
            ElseIf c = ";"c Then
                AddStatement(text.Substring(start, i - start), fmtOnly, browse, result)
                start = i + 1
            End If
            i += 1
        End While
        If start < text.Length Then AddStatement(text.Substring(start), fmtOnly, browse, result)
    End Sub

    Private Sub AddStatement(ByVal sql As String, ByVal fmtOnly As Boolean, ByVal browse As Boolean, ByVal result As List(Of Statement))
        sql = sql.Trim()
        If sql = "" Then Return
        ' Under FMTONLY only the shape of a SELECT is wanted; anything else is not run.
        If fmtOnly AndAlso FirstWord(sql) <> "SELECT" Then Return
        result.Add(New Statement With {.Sql = sql, .FmtOnly = fmtOnly, .Browse = browse})
    End Sub

    Private Shared Function FirstWord(ByVal sql As String) As String
        Dim m As Match = Regex.Match(sql, "^[\s(]*([A-Za-z]+)")
        Return If(m.Success, m.Groups(1).Value.ToUpperInvariant(), "")
    End Function

    Private Sub Run(ByVal st As Statement, ByVal params As List(Of KeyValuePair(Of String, Object)), ByVal w As TdsWriter, ByVal more As Integer)
        Using cmd As SqliteCommand = conn.CreateCommand()
            cmd.CommandText = st.Sql
            If params IsNot Nothing Then
                For Each p As KeyValuePair(Of String, Object) In params
                    If st.Sql.IndexOf(p.Key, StringComparison.OrdinalIgnoreCase) >= 0 Then
                        cmd.Parameters.Add(New SqliteParameter(p.Key, ToSqlite(p.Value)))
                    End If
                Next
            End If
            Using r As SqliteDataReader = cmd.ExecuteReader()
                If r.FieldCount = 0 Then
                    ' DONE's CurCmd tells the client which counts are rows affected (INSERT C3, DELETE C4, UPDATE C5).
                    Select Case FirstWord(st.Sql)
                        Case "INSERT", "REPLACE"
                            w.Done(&H10 Or more, r.RecordsAffected, &HC3)
                        Case "DELETE"
                            w.Done(&H10 Or more, r.RecordsAffected, &HC4)
                        Case "UPDATE"
                            w.Done(&H10 Or more, r.RecordsAffected, &HC5)
                        Case Else
                            w.Done(more, 0)
                    End Select
                    Return
                End If
                Dim cols As List(Of TdsColumn) = Describe(r)
                Dim rows As New List(Of Object())
                If Not st.FmtOnly Then
                    While r.Read()
                        Dim values(r.FieldCount - 1) As Object
                        For i As Integer = 0 To r.FieldCount - 1
                            values(i) = r.GetValue(i)
                        Next
                        rows.Add(values)
                    End While
                End If
                Settle(cols, rows, r)
                w.ColMetadata(cols)
                If st.Browse Then w.KeyInfo(cols)
                For Each values As Object() In rows
                    w.Row(cols, values)
                Next
                w.Done(If(st.FmtOnly, 0, &H10) Or more, rows.Count, &HC1) ' C1: SELECT
            End Using
        End Using
    End Sub

    ''' <summary>A parameter value as SQLite keeps it (dates as text, decimals as reals).</summary>
    Private Shared Function ToSqlite(ByVal v As Object) As Object
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        ' Decimals are stored as doubles, so a value with more significant digits than a double
        ' holds loses precision, unlike SQL Server's exact decimal and money columns.
        If TypeOf v Is Decimal Then Return CDbl(v)
        Return v
    End Function

    ''' <summary>Column names, types (from SQLite's declared types) and base table/column/key information.</summary>
    Private Function Describe(ByVal r As SqliteDataReader) As List(Of TdsColumn)
        Dim cols As New List(Of TdsColumn)
        Dim schema As DataTable = r.GetSchemaTable()
        For i As Integer = 0 To r.FieldCount - 1
            Dim c As New TdsColumn
            c.Name = r.GetName(i)
            Dim s As DataRow = schema.Rows(i)
            Dim baseTable As String = Convert.ToString(s("BaseTableName"))
            If baseTable <> "" Then
                c.BaseTable = baseTable
                c.BaseColumn = Convert.ToString(s("BaseColumnName"))
                c.IsKey = Convert.ToBoolean(s("IsKey"))
                c.Nullable = Convert.ToBoolean(s("AllowDBNull")) AndAlso Not c.IsKey
            End If
            MapDeclaredType(c, r.GetDataTypeName(i))
            cols.Add(c)
        Next
        Return cols
    End Function

    ''' <summary>Maps a declared SQLite column type (as written in CREATE TABLE) to a TDS type.</summary>
    Private Shared Sub MapDeclaredType(ByVal c As TdsColumn, ByVal declared As String)
        Dim t As String = If(declared, "").ToUpperInvariant()
        Dim size As Match = Regex.Match(t, "\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\)")
        If t = "" Then
            c.Kind = Nothing ' decided from the values
        ElseIf t.Contains("BIGINT") Then
            c.Kind = "bigint"
        ElseIf t.Contains("INT") Then
            c.Kind = "int"
        ElseIf t.Contains("BIT") OrElse t.Contains("BOOL") Then
            c.Kind = "bit"
        ElseIf t.Contains("MONEY") Then
            c.Kind = "money"
        ElseIf t.Contains("DEC") OrElse t.Contains("NUMERIC") Then
            c.Kind = "decimal"
            If size.Success Then
                c.Precision = Integer.Parse(size.Groups(1).Value)
                c.Scale = If(size.Groups(2).Success, Integer.Parse(size.Groups(2).Value), 0)
            End If
        ElseIf t.Contains("FLOA") OrElse t.Contains("REAL") OrElse t.Contains("DOUB") Then
            c.Kind = "float"
        ElseIf t.Contains("DATE") OrElse t.Contains("TIME") Then
            c.Kind = "datetime"
        Else
            c.Kind = "nvarchar"
            If size.Success Then c.MaxLen = Math.Min(8000, 2 * Integer.Parse(size.Groups(1).Value))
        End If
    End Sub

    ''' <summary>Gives expressions a type from their values, makes a column nullable where a null turned up,
    ''' and converts every value to the column's .NET type.</summary>
    Private Shared Sub Settle(ByVal cols As List(Of TdsColumn), ByVal rows As List(Of Object()), ByVal r As SqliteDataReader)
        For i As Integer = 0 To cols.Count - 1
            Dim c As TdsColumn = cols(i)
            Dim sample As Object = Nothing
            For Each values As Object() In rows
                If TypeOf values(i) Is DBNull Then
                    c.Nullable = True
                ElseIf sample Is Nothing Then
                    sample = values(i)
                End If
            Next
            ' Types of computed columns are guessed from the values returned, where SQL Server
            ' derives them from the expression. For example, an integer expression is int unless a
            ' value falls outside the int range, and a decimal value gives money, so the same
            ' query can report different column types depending on its rows.
            If c.Kind Is Nothing Then
                If sample Is Nothing Then
                    Dim ft As Type = r.GetFieldType(i)
                    If ft Is GetType(Long) OrElse ft Is GetType(Integer) Then
                        c.Kind = "int"
                    ElseIf ft Is GetType(Double) Then
                        c.Kind = "float"
                    Else
                        c.Kind = "nvarchar"
                    End If
                ElseIf TypeOf sample Is Long OrElse TypeOf sample Is Integer Then
                    c.Kind = "int"
                    For Each values As Object() In rows
                        If Not TypeOf values(i) Is DBNull AndAlso (CLng(values(i)) > Integer.MaxValue OrElse CLng(values(i)) < Integer.MinValue) Then c.Kind = "bigint"
                    Next
                ElseIf TypeOf sample Is Double Then
                    c.Kind = "float"
                ElseIf TypeOf sample Is Boolean Then
                    c.Kind = "bit"
                ElseIf TypeOf sample Is DateTime Then
                    c.Kind = "datetime"
                ElseIf TypeOf sample Is Decimal Then
                    c.Kind = "money"
                Else
                    c.Kind = "nvarchar"
                End If
            End If
            For Each values As Object() In rows
                If Not TypeOf values(i) Is DBNull Then values(i) = ConvertValue(c.Kind, values(i))
            Next
        Next
    End Sub

    Private Shared Function ConvertValue(ByVal kind As String, ByVal v As Object) As Object
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        Select Case kind
            Case "int" : Return Convert.ToInt32(v, inv)
            Case "bigint" : Return Convert.ToInt64(v, inv)
            Case "bit"
                If TypeOf v Is String Then Return CStr(v) <> "0" AndAlso CStr(v).ToUpperInvariant() <> "FALSE"
                Return Convert.ToBoolean(v, inv)
            Case "float" : Return Convert.ToDouble(v, inv)
            Case "money", "decimal" : Return Convert.ToDecimal(v, inv)
            Case "datetime"
                If TypeOf v Is String Then Return DateTime.Parse(CStr(v), inv)
                Return Convert.ToDateTime(v, inv)
            Case Else
                If TypeOf v Is Double Then Return CDbl(v).ToString("R", inv)
                Return Convert.ToString(v, inv)
        End Select
    End Function

End Class

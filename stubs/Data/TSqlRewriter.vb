' Stands in for: the T-SQL dialect of Microsoft SQL Server, as the program (and LINQ to SQL) writes it. Part of the
' SQL Server stand-in of stubs/Data: rewrites only the forms MariaDB lacks or reads otherwise (TOP, IDENTITY,
' ALTER COLUMN, CLUSTERED / ON [PRIMARY], bracketed type names, ISNULL, LEN, CONVERT, DATEADD / DATEDIFF, GETDATE,
' dbo. prefixes, SCOPE_IDENTITY / @@IDENTITY, + between strings, #temp tables, MariaDB's reserved words used bare,
' several statements in one batch, dates written as text in US form) and leaves the rest as the program wrote it.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace SqlServerStandIn

    ''' <summary>One column of a table as the database has it, for the rewrites that need the schema.</summary>
    Friend NotInheritable Class ColumnInfo
        Public Name As String
        ''' <summary>The DEFAULT expression as MariaDB reports it, or Nothing.</summary>
        Public DefaultExpr As String
        Public IsAutoIncrement As Boolean
    End Class

    Friend Delegate Function ColumnsOfTable(table As String) As List(Of ColumnInfo)

    Friend NotInheritable Class TSqlRewriter

        Private Delegate Function Rule(toks As List(Of Token), i As Integer, b As Integer, ByRef upTo As Integer) As String

        ' Words MariaDB reserves that SQL Server does not, used bare as names by the program.
        Private Shared ReadOnly Reserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "Keys", "Range", "Limit", "Change"}

        ' Words that end an operand rather than being one.
        Private Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "AS", "BY", "ORDER", "GROUP", "HAVING", "UNION",
            "ALL", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER", "CROSS", "FULL", "SET", "VALUES", "INTO", "INSERT",
            "UPDATE", "DELETE", "IS", "LIKE", "IN", "BETWEEN", "EXISTS", "WHEN", "THEN", "ELSE", "END", "DISTINCT",
            "TOP", "ASC", "DESC", "WITH", "ESCAPE", "COLLATE", "CASE"}

        Private ReadOnly mDatabase As String
        Private ReadOnly mColumns As ColumnsOfTable

        ''' <param name="database">The database the connection is in (for GRANT).</param>
        ''' <param name="columns">Reads a table's columns from the database (for ALTER COLUMN and INSERT).</param>
        Public Sub New(database As String, columns As ColumnsOfTable)
            mDatabase = database
            mColumns = columns
        End Sub

#Region "Batches"

        ''' <summary>The MariaDB text for a T-SQL batch: its statements, rewritten, joined by ";".</summary>
        Public Function Rewrite(sql As String) As String
            Dim statements = SplitStatements(Tokenize(sql))
            Dim out As New List(Of String)
            Dim k = 0
            While k < statements.Count
                Dim r As String
                If IsIfHead(statements(k)) AndAlso k + 1 < statements.Count Then
                    r = RewriteIf(statements(k), statements(k + 1))
                    k += 2
                Else
                    r = RewriteStatement(statements(k))
                    k += 1
                End If
                r = r.Trim
                If r <> "" Then out.Add(r)
            End While
            Return String.Join("; ", out)
        End Function

        ' T-SQL runs statements one after another without ";": a new one begins at a statement keyword at the top
        ' level, unless that keyword belongs to the statement before (ALTER TABLE … DROP COLUMN, INSERT … SELECT,
        ' UNION SELECT, ON DELETE …).
        Private Function SplitStatements(toks As List(Of Token)) As List(Of List(Of Token))
            Dim result As New List(Of List(Of Token))
            Dim cur As New List(Of Token)
            Dim depth = 0
            Dim valuesSeen = False
            For i = 0 To toks.Count - 1
                Dim t = toks(i)
                If t.IsSymbol("(") Then depth += 1
                If t.IsSymbol(")") Then depth -= 1
                If depth = 0 AndAlso t.IsSymbol(";") Then
                    result.Add(cur) : cur = New List(Of Token) : valuesSeen = False
                    Continue For
                End If
                If depth = 0 AndAlso t.Kind = TokenKind.Word AndAlso StartsStatement(cur, toks, i, valuesSeen) Then
                    result.Add(cur) : cur = New List(Of Token) : valuesSeen = False
                End If
                If depth = 0 AndAlso t.IsWord("VALUES") Then valuesSeen = True
                cur.Add(t)
            Next
            result.Add(cur)
            result.RemoveAll(Function(s) FirstWord(s) = "" AndAlso NextSig(s, 0) >= s.Count)
            Return result
        End Function

        Private Function StartsStatement(cur As List(Of Token), toks As List(Of Token), i As Integer, valuesSeen As Boolean) As Boolean
            Dim p = PrevSig(cur, cur.Count)
            If p < 0 Then Return False
            Dim first = FirstWord(cur)
            Dim prev = cur(p)
            Dim w = toks(i).Text.ToUpperInvariant
            Dim n = NextSig(toks, i + 1)
            Dim nxt = If(n < toks.Count, toks(n).Text.ToUpperInvariant, "")
            If first = "IF" AndAlso Not IsIfHead(cur) Then first = FirstWordAfterIf(cur)
            Select Case w
                Case "INSERT", "CREATE", "TRUNCATE", "EXEC", "EXECUTE", "USE", "DECLARE", "IF"
                    Return True
                Case "DELETE", "UPDATE"
                    Return Not prev.IsWord("ON", "FOR")
                Case "DROP"
                    If first = "ALTER" Then Return nxt = "TABLE" OrElse nxt = "INDEX"
                    Return True
                Case "ALTER"
                    Return Not (first = "ALTER" AndAlso nxt = "COLUMN")
                Case "SET"
                    If first = "UPDATE" OrElse first = "ALTER" OrElse prev.IsWord("ON") Then Return False
                    Return True
                Case "SELECT"
                    If prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT", "AS") OrElse prev.IsSymbol("(") Then Return False
                    Select Case first
                        Case "WITH" : Return False
                        Case "INSERT" : Return valuesSeen
                        Case Else : Return True
                    End Select
            End Select
            Return False
        End Function

        ' "IF [NOT] EXISTS (…)" with nothing after: the statement that follows is its body.
        Private Function IsIfHead(st As List(Of Token)) As Boolean
            If FirstWord(st) <> "IF" Then Return False
            Dim i = NextSig(st, NextSig(st, 0) + 1)
            If i < st.Count AndAlso st(i).IsWord("NOT") Then i = NextSig(st, i + 1)
            If i >= st.Count OrElse Not st(i).IsWord("EXISTS") Then Return False
            i = NextSig(st, i + 1)
            If i >= st.Count OrElse Not st(i).IsSymbol("(") Then Return False
            Return NextSig(st, CloseOf(st, i) + 1) >= st.Count
        End Function

        Private Function FirstWordAfterIf(st As List(Of Token)) As String
            Dim i = NextSig(st, 0)
            Dim depth = 0
            For j = i + 1 To st.Count - 1
                If st(j).IsSymbol("(") Then depth += 1
                If st(j).IsSymbol(")") Then
                    depth -= 1
                    If depth = 0 Then
                        Dim k = NextSig(st, j + 1)
                        Return If(k < st.Count, st(k).Text.ToUpperInvariant, "")
                    End If
                End If
            Next
            Return ""
        End Function

        Private Function RewriteIf(head As List(Of Token), body As List(Of Token)) As String
            Dim i = NextSig(head, NextSig(head, 0) + 1)
            Dim negate = head(i).IsWord("NOT")
            If negate Then i = NextSig(head, i + 1)
            Dim open = NextSig(head, i + 1)
            Dim close = CloseOf(head, open)
            Dim cond = Join(head, open + 1, close)
            ' IF NOT EXISTS (SELECT * FROM sys.indexes …) CREATE INDEX / sys.sql_logins … CREATE LOGIN: MariaDB says
            ' IF NOT EXISTS in the CREATE itself.
            Dim sysView = ""
            For j = open + 1 To close - 3
                If head(j).IsName("sys") AndAlso head(j + 1).IsSymbol(".") Then sysView = head(j + 2).Name.ToLowerInvariant
            Next
            If negate AndAlso sysView = "indexes" AndAlso FirstWord(body) = "CREATE" Then
                Dim r = Tokenize(RewriteStatement(body))
                For j = 0 To r.Count - 1
                    If r(j).IsWord("INDEX") Then Return Join(r, 0, j + 1) & " IF NOT EXISTS" & Join(r, j + 1, r.Count)
                Next
            End If
            If negate AndAlso sysView = "sql_logins" Then Return RewriteStatement(body)
            Return "BEGIN NOT ATOMIC IF " & If(negate, "NOT ", "") & "EXISTS (" & Rewrite(cond) & ") THEN " &
                Rewrite(Join(body)) & "; END IF; END"
        End Function

        Private Function RewriteStatement(st As List(Of Token)) As String
            Dim first = FirstWord(st)
            Dim i0 = NextSig(st, 0)
            Dim i1 = NextSig(st, i0 + 1)
            Dim second = If(i1 < st.Count, st(i1).Text.ToUpperInvariant, "")
            Select Case first
                Case ""
                    Return ""
                Case "USE"
                    ' The connection is already in its database.
                    Return ""
                Case "SET"
                    Select Case second
                        Case "IDENTITY_INSERT", "NOCOUNT", "ANSI_NULLS", "ANSI_PADDING", "ANSI_WARNINGS",
                             "QUOTED_IDENTIFIER", "ARITHABORT", "XACT_ABORT", "CONCAT_NULL_YIELDS_NULL"
                            ' MariaDB takes explicit values for AUTO_INCREMENT columns, and behaves so already.
                            Return ""
                    End Select
                Case "CREATE"
                    If second = "LOGIN" Then Return CreateLogin(st)
                    If second = "USER" Then Return ""
                Case "EXEC", "EXECUTE"
                    If second = "SP_ADDROLEMEMBER" Then Return AddRoleMember(st, i1)
            End Select

            Dim sql = Join(st)
            If first = "SELECT" Then sql = SelectInto(sql)
            If first = "DROP" Then sql = DropTemp(sql)
            sql = Apply(sql, AddressOf RuleNames)
            sql = Apply(sql, AddressOf RuleFunctions)
            sql = Apply(sql, AddressOf RuleDates)
            sql = Apply(sql, AddressOf RuleConcat)
            sql = Apply(sql, AddressOf RuleFlatten)
            sql = Apply(sql, AddressOf RuleTop)
            Select Case first
                Case "CREATE" : sql = CreateStatement(sql)
                Case "ALTER" : sql = AlterTable(sql)
                Case "INSERT" : sql = InsertColumns(sql)
                Case "SELECT" : sql = UnionOrderBy(sql)
            End Select
            Return sql
        End Function

        Private Function Apply(sql As String, r As Rule) As String
            Dim toks = Tokenize(sql)
            Return Pass(toks, 0, toks.Count, r)
        End Function

        ' Runs a rule over toks(a … b-1): where it matches it gives the text for toks(i … upTo-1).
        Private Function Pass(toks As List(Of Token), a As Integer, b As Integer, r As Rule) As String
            Dim sb As New StringBuilder
            Dim i = a
            While i < b
                Dim upTo As Integer
                Dim s = r(toks, i, b, upTo)
                If s Is Nothing Then
                    sb.Append(toks(i).Text)
                    i += 1
                Else
                    sb.Append(s)
                    i = upTo
                End If
            End While
            Return sb.ToString
        End Function

#End Region

#Region "Names, functions, literals"

        ' dbo. prefixes (another database in MariaDB), MariaDB's reserved words used as names, #temp tables.
        Private Function RuleNames(toks As List(Of Token), i As Integer, b As Integer, ByRef upTo As Integer) As String
            Dim t = toks(i)
            If t.IsName("dbo") Then
                Dim j = NextSig(toks, i + 1, b)
                Dim p = PrevSig(toks, i)
                If j < b AndAlso toks(j).IsSymbol(".") AndAlso Not (p >= 0 AndAlso toks(p).IsSymbol(".")) Then
                    upTo = NextSig(toks, j + 1, b)
                    Return ""
                End If
            End If
            If t.Kind = TokenKind.Word Then
                If Reserved.Contains(t.Text) Then
                    upTo = i + 1
                    Return "[" & t.Text & "]"
                End If
                If t.Text.StartsWith("#") Then
                    upTo = i + 1
                    Return "tmp_" & t.Text.TrimStart("#"c)
                End If
            End If
            Return Nothing
        End Function

        Private Function RuleFunctions(toks As List(Of Token), i As Integer, b As Integer, ByRef upTo As Integer) As String
            Dim t = toks(i)
            If t.Kind <> TokenKind.Word Then Return Nothing
            If t.IsWord("@@IDENTITY") Then
                upTo = i + 1
                Return "LAST_INSERT_ID()"
            End If
            Dim p = NextSig(toks, i + 1, b)
            If p >= b OrElse Not toks(p).IsSymbol("(") Then Return Nothing
            Dim before = PrevSig(toks, i)
            If before >= 0 AndAlso toks(before).IsSymbol(".") Then Return Nothing
            Dim close = CloseOf(toks, p)
            If close >= b Then Return Nothing
            Dim argRanges = Args(toks, p)
            Dim a As New List(Of String)
            For Each r In argRanges
                a.Add(Pass(toks, r(0), r(1), AddressOf RuleFunctions).Trim)
            Next
            upTo = close + 1
            Select Case t.Text.ToUpperInvariant
                Case "ISNULL"
                    Return "IFNULL(" & String.Join(", ", a) & ")"
                Case "LEN"
                    ' LEN leaves out trailing spaces.
                    Return "CHAR_LENGTH(RTRIM(" & a(0) & "))"
                Case "GETDATE", "CURRENT_TIMESTAMP", "SYSDATETIME"
                    Return "NOW(3)"
                Case "GETUTCDATE", "SYSUTCDATETIME"
                    Return "UTC_TIMESTAMP(3)"
                Case "SCOPE_IDENTITY"
                    Return "LAST_INSERT_ID()"
                Case "CHARINDEX"
                    Return "LOCATE(" & String.Join(", ", a) & ")"
                Case "PATINDEX"
                    Return "REGEXP_INSTR(" & a(1) & ", " & LikeToRegex(a(0)) & ")"
                Case "CAST"
                    Dim inner = Tokenize(Join(toks, p + 1, close))
                    Dim asAt = -1
                    Dim depth = 0
                    For j = 0 To inner.Count - 1
                        If inner(j).IsSymbol("(") Then depth += 1
                        If inner(j).IsSymbol(")") Then depth -= 1
                        If depth = 0 AndAlso inner(j).IsWord("AS") Then asAt = j
                    Next
                    If asAt < 0 Then Return Nothing
                    Dim mapped = CastType(Join(inner, asAt + 1, inner.Count))
                    If mapped Is Nothing Then Return Nothing
                    Return "CAST(" & Pass(inner, 0, asAt, AddressOf RuleFunctions).Trim & " AS " & mapped & ")"
                Case "CONVERT"
                    If a.Count < 2 Then Return Nothing
                    Dim type = Join(toks, argRanges(0)(0), argRanges(0)(1)).Trim
                    Dim mapped = If(CastType(type), type.Replace("[", "").Replace("]", ""))
                    Dim result As String
                    Dim style = If(a.Count > 2, a(2), "")
                    If mapped.StartsWith("DATE", StringComparison.OrdinalIgnoreCase) Then
                        result = "CAST(" & a(1) & " AS " & mapped & ")"
                        ' datetime + n adds n days.
                        Dim k = NextSig(toks, close + 1, b)
                        If k < b AndAlso (toks(k).IsSymbol("+") OrElse toks(k).IsSymbol("-")) Then
                            Dim m = NextSig(toks, k + 1, b)
                            If m < b AndAlso toks(m).Kind = TokenKind.Number Then
                                upTo = m + 1
                                result = "TIMESTAMPADD(DAY, " & If(toks(k).Text = "-", "-", "") & toks(m).Text & ", " & result & ")"
                            End If
                        End If
                        Return result
                    End If
                    If style <> "" AndAlso DateStyles.ContainsKey(style) Then
                        Return "DATE_FORMAT(" & a(1) & ", '" & DateStyles(style) & "')"
                    End If
                    Return "CAST(" & a(1) & " AS " & mapped & ")"
                Case "DATEADD"
                    Dim unit = DateUnit(a(0))
                    If unit Is Nothing Then Return Nothing
                    ' DATEADD(dd, 0, DATEDIFF(dd, 0, x)) is the day of x at midnight.
                    Dim inner = Tokenize(Join(toks, argRanges(2)(0), argRanges(2)(1)))
                    Dim w = NextSig(inner, 0)
                    If a(1) = "0" AndAlso unit = "DAY" AndAlso w < inner.Count AndAlso inner(w).IsWord("DATEDIFF") Then
                        Dim q = NextSig(inner, w + 1)
                        Dim ia = Args(inner, q)
                        If ia.Count = 3 AndAlso DateUnit(Join(inner, ia(0)(0), ia(0)(1)).Trim) = "DAY" AndAlso
                                Join(inner, ia(1)(0), ia(1)(1)).Trim = "0" AndAlso NextSig(inner, CloseOf(inner, q) + 1) >= inner.Count Then
                            Return "CAST(DATE(" & Pass(inner, ia(2)(0), ia(2)(1), AddressOf RuleFunctions).Trim & ") AS DATETIME)"
                        End If
                    End If
                    Return "TIMESTAMPADD(" & unit & ", " & a(1) & ", " & DateArg(a(2)) & ")"
                Case "DATEDIFF"
                    Dim unit = DateUnit(a(0))
                    If unit Is Nothing Then Return Nothing
                    Dim d1 = DateArg(a(1)), d2 = DateArg(a(2))
                    ' SQL Server counts the boundaries crossed, not whole units.
                    Select Case unit
                        Case "DAY" : Return "DATEDIFF(" & d2 & ", " & d1 & ")"
                        Case "MONTH" : Return "((YEAR(" & d2 & ") * 12 + MONTH(" & d2 & ")) - (YEAR(" & d1 & ") * 12 + MONTH(" & d1 & ")))"
                        Case "YEAR" : Return "(YEAR(" & d2 & ") - YEAR(" & d1 & "))"
                        Case Else : Return "TIMESTAMPDIFF(" & unit & ", " & d1 & ", " & d2 & ")"
                    End Select
            End Select
            Return Nothing
        End Function

        Private Shared ReadOnly DateStyles As New Dictionary(Of String, String) From {
            {"101", "%m/%d/%Y"}, {"102", "%Y.%m.%d"}, {"103", "%d/%m/%Y"}, {"108", "%H:%i:%s"},
            {"110", "%m-%d-%Y"}, {"111", "%Y/%m/%d"}, {"112", "%Y%m%d"}, {"120", "%Y-%m-%d %H:%i:%s"},
            {"121", "%Y-%m-%d %H:%i:%s.%f"}}

        ' A number where SQL Server wants a date counts days from 1900-01-01.
        Private Function DateArg(s As String) As String
            If Regex.IsMatch(s, "^\d+$") Then Return "TIMESTAMPADD(DAY, " & s & ", '1900-01-01')"
            Return s
        End Function

        Private Function DateUnit(s As String) As String
            Select Case s.Trim.ToLowerInvariant
                Case "year", "yy", "yyyy" : Return "YEAR"
                Case "quarter", "qq", "q" : Return "QUARTER"
                Case "month", "mm", "m" : Return "MONTH"
                Case "day", "dd", "d", "dayofyear", "dy", "y", "weekday", "dw" : Return "DAY"
                Case "week", "wk", "ww" : Return "WEEK"
                Case "hour", "hh" : Return "HOUR"
                Case "minute", "mi", "n" : Return "MINUTE"
                Case "second", "ss", "s" : Return "SECOND"
            End Select
            Return Nothing
        End Function

        ' The MariaDB type for a CAST to a SQL Server type MariaDB lacks; Nothing when MariaDB knows it.
        Private Function CastType(type As String) As String
            Dim m = Regex.Match(type.Trim, "^\[?(\w+)\]?\s*(\(\s*(\w+)\s*(,\s*\d+\s*)?\))?$")
            If Not m.Success Then Return Nothing
            Dim size = m.Groups(3).Value
            Dim isMax = size.Equals("max", StringComparison.OrdinalIgnoreCase)
            Select Case m.Groups(1).Value.ToLowerInvariant
                Case "money" : Return "DECIMAL(19,4)"
                Case "smallmoney" : Return "DECIMAL(10,4)"
                Case "varchar"
                    If isMax Then Return "CHAR"
                Case "nvarchar", "nchar", "text", "ntext", "sysname"
                    If size = "" OrElse isMax Then Return "CHAR"
                    Return "CHAR(" & size & ")"
                Case "bigint", "smallint", "tinyint", "bit" : Return "SIGNED"
                Case "datetime" : Return "DATETIME(3)"
                Case "smalldatetime", "datetime2" : Return "DATETIME"
                Case "float" : Return "DOUBLE"
                Case "real" : Return "FLOAT"
                Case "uniqueidentifier" : Return "CHAR(36)"
            End Select
            Return Nothing
        End Function

        ' A LIKE pattern ('%[^0]%') as a regular expression ('[^0]').
        Private Function LikeToRegex(pattern As String) As String
            Dim body = pattern.Trim
            If body.StartsWith("N'") Then body = body.Substring(1)
            body = body.Substring(1, body.Length - 2).Replace("''", "'")
            Dim sb As New StringBuilder
            Dim anchoredStart = Not body.StartsWith("%")
            Dim anchoredEnd = Not body.EndsWith("%")
            body = body.Trim("%"c)
            Dim inClass = False
            For Each c In body
                If inClass Then
                    sb.Append(c)
                    If c = "]"c Then inClass = False
                ElseIf c = "["c Then
                    sb.Append(c) : inClass = True
                ElseIf c = "%"c Then
                    sb.Append(".*")
                ElseIf c = "_"c Then
                    sb.Append(".")
                ElseIf ".*+?^$(){}|\".IndexOf(c) >= 0 Then
                    sb.Append("\").Append(c)
                Else
                    sb.Append(c)
                End If
            Next
            Return "'" & If(anchoredStart, "^", "") & sb.ToString.Replace("'", "''") & If(anchoredEnd, "$", "") & "'"
        End Function

        ' '12/14/2024 9:15:03 PM' is read by SQL Server (us_english, mdy) as a date; MariaDB wants '2024-12-14 21:15:03'.
        Private Function RuleDates(toks As List(Of Token), i As Integer, b As Integer, ByRef upTo As Integer) As String
            Dim t = toks(i)
            If t.Kind <> TokenKind.Literal Then Return Nothing
            Dim body = t.Text
            If body.StartsWith("N", StringComparison.OrdinalIgnoreCase) Then body = body.Substring(1)
            If body.Length < 8 OrElse body.Length > 40 Then Return Nothing
            Dim d As DateTime
            If Not ReadUsDate(body.Substring(1, body.Length - 2), d) Then Return Nothing
            upTo = i + 1
            Return "'" & IsoDate(d) & "'"
        End Function

        Private Shared ReadOnly UsDate As New Regex(
            "^\s*(\d{1,2})/(\d{1,2})/(\d{4}|\d{2})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2})(\.\d{1,7})?)?(?:\s*([AaPp])\.?[Mm]\.?)?)?\s*$")

        ''' <summary>Reads text in the US form SQL Server reads (M/d/yyyy [h:mm[:ss[.fff]] [AM|PM]]).</summary>
        Public Shared Function ReadUsDate(s As String, ByRef d As DateTime) As Boolean
            Dim m = UsDate.Match(s)
            If Not m.Success Then Return False
            Dim month = CInt(m.Groups(1).Value), day = CInt(m.Groups(2).Value), year = CInt(m.Groups(3).Value)
            ' SQL Server's two-digit year cutoff is 2049.
            If m.Groups(3).Value.Length = 2 Then year += If(year < 50, 2000, 1900)
            If month < 1 OrElse month > 12 OrElse year < 1753 OrElse day < 1 OrElse day > DateTime.DaysInMonth(year, month) Then Return False
            Dim hour = 0, minute = 0, second = 0
            Dim fraction = 0.0
            If m.Groups(4).Success Then
                hour = CInt(m.Groups(4).Value)
                minute = CInt(m.Groups(5).Value)
                If m.Groups(6).Success Then second = CInt(m.Groups(6).Value)
                If m.Groups(7).Success Then fraction = Double.Parse("0" & m.Groups(7).Value, CultureInfo.InvariantCulture)
                If m.Groups(8).Success Then
                    If hour < 1 OrElse hour > 12 Then Return False
                    hour = hour Mod 12
                    If m.Groups(8).Value.ToUpperInvariant = "P" Then hour += 12
                End If
                If hour > 23 OrElse minute > 59 OrElse second > 59 Then Return False
            End If
            d = New DateTime(year, month, day, hour, minute, second).AddTicks(CLng(fraction * TimeSpan.TicksPerSecond))
            Return True
        End Function

        Public Shared Function IsoDate(d As DateTime) As String
            If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            If d.Millisecond = 0 AndAlso d.Ticks Mod TimeSpan.TicksPerMillisecond = 0 Then Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        End Function

#End Region

#Region "Expressions"

        ' The end (exclusive) of the operand starting at toks(i), or -1.
        Private Function OperandEnd(toks As List(Of Token), i As Integer, b As Integer) As Integer
            If i >= b Then Return -1
            Dim t = toks(i)
            Select Case t.Kind
                Case TokenKind.Literal, TokenKind.Number, TokenKind.Param
                    Return i + 1
                Case TokenKind.Symbol
                    If t.IsSymbol("(") Then
                        Dim c = CloseOf(toks, i)
                        Return If(c < b, c + 1, -1)
                    End If
                    If t.IsSymbol("-") OrElse t.IsSymbol("+") Then Return OperandEnd(toks, NextSig(toks, i + 1, b), b)
                    Return -1
                Case TokenKind.Word, TokenKind.Quoted
                    If t.IsWord("CASE") Then
                        Dim depth = 0
                        For j = i To b - 1
                            If toks(j).IsWord("CASE") Then depth += 1
                            If toks(j).IsWord("END") Then
                                depth -= 1
                                If depth = 0 Then Return j + 1
                            End If
                        Next
                        Return -1
                    End If
                    If t.Kind = TokenKind.Word AndAlso Keywords.Contains(t.Text) Then Return -1
                    Dim j2 = i + 1
                    Dim parts = 1
                    While j2 + 1 < b AndAlso toks(j2).IsSymbol(".") AndAlso (toks(j2 + 1).Kind = TokenKind.Word OrElse toks(j2 + 1).Kind = TokenKind.Quoted)
                        j2 += 2
                        parts += 1
                    End While
                    Dim k = NextSig(toks, j2, b)
                    If parts = 1 AndAlso t.Kind = TokenKind.Word AndAlso k < b AndAlso toks(k).IsSymbol("(") Then
                        Dim c = CloseOf(toks, k)
                        Return If(c < b, c + 1, -1)
                    End If
                    Return j2
            End Select
            Return -1
        End Function

        ' 'lit' + col: "+" between strings joins them in SQL Server and adds numbers in MariaDB.
        Private Function RuleConcat(toks As List(Of Token), i As Integer, b As Integer, ByRef upTo As Integer) As String
            If toks(i).IsBlank Then Return Nothing
            Dim p = PrevSig(toks, i)
            If p >= 0 Then
                Dim pt = toks(p)
                Dim starts = pt.IsSymbol("(") OrElse pt.IsSymbol(",") OrElse pt.IsSymbol("=") OrElse pt.IsSymbol("<>") OrElse
                    pt.IsSymbol("<") OrElse pt.IsSymbol(">") OrElse pt.IsSymbol("<=") OrElse pt.IsSymbol(">=") OrElse pt.IsSymbol("!=") OrElse
                    (pt.Kind = TokenKind.Word AndAlso Keywords.Contains(pt.Text) AndAlso Not pt.IsWord("END"))
                If Not starts Then Return Nothing
            End If
            Dim operands As New List(Of Integer())
            Dim s = i
            Dim hasText = False
            Do
                Dim e = OperandEnd(toks, s, b)
                If e < 0 Then Exit Do
                operands.Add({s, e})
                If toks(s).Kind = TokenKind.Literal Then hasText = True
                Dim k = NextSig(toks, e, b)
                If k < b AndAlso toks(k).IsSymbol("+") Then
                    s = NextSig(toks, k + 1, b)
                Else
                    Exit Do
                End If
            Loop
            If operands.Count < 2 OrElse Not hasText Then Return Nothing
            Dim last = operands(operands.Count - 1)(1)
            Dim after = NextSig(toks, last, b)
            If after < b AndAlso (toks(after).IsSymbol("*") OrElse toks(after).IsSymbol("/") OrElse toks(after).IsSymbol("-")) Then Return Nothing
            Dim parts As New List(Of String)
            For Each o In operands
                parts.Add(Pass(toks, o(0), o(1), AddressOf RuleConcat).Trim)
            Next
            upTo = last
            Return "CONCAT(" & String.Join(", ", parts) & ")"
        End Function

        ' LINQ's .FirstOrDefault() inside a projection: (SELECT [t3].[c] FROM (SELECT TOP (1) [t2].[c] FROM … WHERE
        ' … = [t1].[x]) AS [t3]). MariaDB can't see [t1] from inside a derived table; the inner query alone says the same.
        Private Function RuleFlatten(toks As List(Of Token), i As Integer, b As Integer, ByRef upTo As Integer) As String
            If Not toks(i).IsSymbol("(") Then Return Nothing
            Dim s = NextSig(toks, i + 1, b)
            If s >= b OrElse Not toks(s).IsWord("SELECT") Then Return Nothing
            Dim close = CloseOf(toks, i)
            If close >= b Then Return Nothing
            ' SELECT alias.col FROM ( … ) AS alias )
            Dim a1 = NextSig(toks, s + 1, close), d1 = NextSig(toks, a1 + 1, close), c1 = NextSig(toks, d1 + 1, close)
            Dim f = NextSig(toks, c1 + 1, close)
            If f >= close OrElse Not (toks(d1).IsSymbol(".") AndAlso toks(f).IsWord("FROM")) Then Return Nothing
            Dim q = NextSig(toks, f + 1, close)
            If q >= close OrElse Not toks(q).IsSymbol("(") Then Return Nothing
            Dim qc = CloseOf(toks, q)
            Dim asW = NextSig(toks, qc + 1, close)
            Dim al = NextSig(toks, asW + 1, close)
            If al >= close OrElse Not toks(asW).IsWord("AS") OrElse Not toks(al).IsName(toks(a1).Name) OrElse NextSig(toks, al + 1, close) <> close Then Return Nothing
            Dim innerSel = NextSig(toks, q + 1, qc)
            If Not toks(innerSel).IsWord("SELECT") Then Return Nothing
            ' The inner query must give the one column under the same name.
            Dim innerFrom = -1
            Dim depth = 0
            For j = innerSel To qc - 1
                If toks(j).IsSymbol("(") Then depth += 1
                If toks(j).IsSymbol(")") Then depth -= 1
                If depth = 0 AndAlso toks(j).IsWord("FROM") Then innerFrom = j : Exit For
            Next
            If innerFrom < 0 Then Return Nothing
            Dim lastName = PrevSig(toks, innerFrom)
            If Not toks(lastName).IsName(toks(c1).Name) Then Return Nothing
            For j = innerSel To innerFrom
                If toks(j).IsSymbol(",") Then Return Nothing
            Next
            upTo = close + 1
            Return "(" & Pass(toks, q + 1, qc, AddressOf RuleFlatten) & ")"
        End Function

        ' SELECT TOP n … → SELECT … LIMIT n.
        Private Function RuleTop(toks As List(Of Token), i As Integer, b As Integer, ByRef upTo As Integer) As String
            If Not toks(i).IsWord("SELECT") Then Return Nothing
            Dim j = NextSig(toks, i + 1, b)
            Dim distinct = ""
            If j < b AndAlso toks(j).IsWord("DISTINCT", "ALL") Then
                distinct = toks(j).Text & " "
                j = NextSig(toks, j + 1, b)
            End If
            If j >= b OrElse Not toks(j).IsWord("TOP") Then Return Nothing
            Dim k = NextSig(toks, j + 1, b)
            Dim count As String
            Dim after As Integer
            If k < b AndAlso toks(k).IsSymbol("(") Then
                Dim c = CloseOf(toks, k)
                count = Join(toks, k + 1, c).Trim
                after = c + 1
            ElseIf k < b AndAlso (toks(k).Kind = TokenKind.Number OrElse toks(k).Kind = TokenKind.Param) Then
                count = toks(k).Text
                after = k + 1
            Else
                Return Nothing
            End If
            Dim w = NextSig(toks, after, b)
            If w < b AndAlso toks(w).IsWord("PERCENT") Then Return Nothing
            ' The end of this SELECT: its closing parenthesis, the end of the statement, or a UNION.
            Dim e = after
            Dim depth = 0
            Dim atUnion = False
            While e < b
                If toks(e).IsSymbol("(") Then depth += 1
                If toks(e).IsSymbol(")") Then
                    depth -= 1
                    If depth < 0 Then Exit While
                End If
                If depth = 0 AndAlso toks(e).IsWord("UNION", "EXCEPT", "INTERSECT") Then atUnion = True : Exit While
                e += 1
            End While
            Dim last = PrevSig(toks, e)
            Dim body = Pass(toks, after, last + 1, AddressOf RuleTop)
            Dim result = "SELECT " & distinct & body.Trim & " LIMIT " & count
            Dim p = PrevSig(toks, i)
            If p >= 0 AndAlso toks(p).IsSymbol("(") Then
                Dim pp = PrevSig(toks, p)
                ' MariaDB takes no LIMIT in an IN (…) subquery, but does in a derived table inside it.
                If pp >= 0 AndAlso toks(pp).IsWord("IN", "ANY", "ALL", "SOME") Then result = "SELECT * FROM (" & result & ") AS [top_rows]"
            End If
            If atUnion Then result = "(" & result & ")"
            upTo = last + 1
            Return result
        End Function

#End Region

#Region "Statements"

        ' SELECT … INTO #t FROM … → CREATE TEMPORARY TABLE t AS SELECT … FROM …
        Private Function SelectInto(sql As String) As String
            Dim toks = Tokenize(sql)
            Dim depth = 0
            For j = 0 To toks.Count - 1
                If toks(j).IsSymbol("(") Then depth += 1
                If toks(j).IsSymbol(")") Then depth -= 1
                If depth = 0 AndAlso toks(j).IsWord("INTO") Then
                    Dim n = NextSig(toks, j + 1)
                    If n >= toks.Count Then Return sql
                    Dim temp = toks(n).Text.StartsWith("#")
                    Return "CREATE " & If(temp, "TEMPORARY ", "") & "TABLE " & toks(n).Text & " AS " &
                        Join(toks, 0, j).Trim & " " & Join(toks, n + 1, toks.Count).Trim
                End If
                If depth = 0 AndAlso toks(j).IsWord("FROM") Then Exit For
            Next
            Return sql
        End Function

        Private Function DropTemp(sql As String) As String
            Dim toks = Tokenize(sql)
            Dim t = NextSig(toks, NextSig(toks, 0) + 1)
            Dim n = NextSig(toks, t + 1)
            If n < toks.Count AndAlso toks(t).IsWord("TABLE") AndAlso toks(n).Text.StartsWith("#") Then
                Return "DROP TEMPORARY TABLE " & Join(toks, n, toks.Count)
            End If
            Return sql
        End Function

        ' CREATE LOGIN [x] WITH PASSWORD = N'…', … → a MariaDB account on this machine.
        Private Function CreateLogin(st As List(Of Token)) As String
            Dim n = NextSig(st, NextSig(st, NextSig(st, 0) + 1) + 1)
            Dim password = ""
            For j = n To st.Count - 1
                If st(j).IsWord("PASSWORD") Then
                    Dim v = NextSig(st, NextSig(st, j + 1) + 1)
                    password = st(v).Text
                    If password.StartsWith("N") Then password = password.Substring(1)
                    Exit For
                End If
            Next
            Return "CREATE USER IF NOT EXISTS " & Account(st(n).Name) & If(password <> "", " IDENTIFIED BY " & password, "")
        End Function

        ' EXEC sp_addrolemember N'db_datareader', N'x' → the matching GRANT on this database.
        Private Function AddRoleMember(st As List(Of Token), proc As Integer) As String
            Dim values As New List(Of String)
            For j = proc + 1 To st.Count - 1
                If st(j).Kind = TokenKind.Literal Then
                    Dim v = st(j).Text
                    If v.StartsWith("N") Then v = v.Substring(1)
                    values.Add(v.Substring(1, v.Length - 2).Replace("''", "'"))
                End If
            Next
            If values.Count < 2 Then Return ""
            Dim rights As String
            Select Case values(0).ToLowerInvariant
                Case "db_datareader" : rights = "SELECT"
                Case "db_datawriter" : rights = "INSERT, UPDATE, DELETE"
                Case Else : Return ""
            End Select
            Return "GRANT " & rights & " ON `" & mDatabase.ToLowerInvariant.Replace("`", "``") & "`.* TO " & Account(values(1))
        End Function

        Private Function Account(name As String) As String
            Return "'" & name.Replace("'", "''") & "'@'127.0.0.1'"
        End Function

        ' The column type in MariaDB's words.
        Private Function ColumnType(name As String, size As String) As String
            Dim isMax = size.Replace("(", "").Replace(")", "").Trim.Equals("max", StringComparison.OrdinalIgnoreCase)
            Select Case name.ToLowerInvariant
                Case "bit" : Return "TINYINT(1)"
                Case "money" : Return "DECIMAL(19,4)"
                Case "smallmoney" : Return "DECIMAL(10,4)"
                Case "datetime" : Return "DATETIME(3)"
                Case "smalldatetime" : Return "DATETIME"
                Case "datetime2" : Return "DATETIME(6)"
                Case "text", "ntext", "xml" : Return "LONGTEXT"
                Case "image" : Return "LONGBLOB"
                Case "uniqueidentifier" : Return "CHAR(36)"
                Case "float" : Return "DOUBLE"
                Case "varchar", "nvarchar"
                    If isMax Then Return "LONGTEXT"
                    Return "VARCHAR" & size
                Case "nchar" : Return "CHAR" & size
                Case "varbinary"
                    If isMax Then Return "LONGBLOB"
                    Return "VARBINARY" & size
            End Select
            Return name & size
        End Function

        Private NotInheritable Class ColumnDef
            Public Name As String
            Public Text As String               ' name, type and modifiers
            Public TextWithoutDefault As String
            Public DefaultExpr As String
            Public NotNull As Boolean
            Public AutoIncrement As Boolean
            Public PrimaryKey As Boolean
            Public Constraint As String          ' a table constraint written after it without a comma
        End Class

        Private Function ReadColumn(toks As List(Of Token), s As Integer, e As Integer) As ColumnDef
            Dim col As New ColumnDef
            Dim k = NextSig(toks, s, e)
            col.Name = toks(k).Text
            Dim ti = NextSig(toks, k + 1, e)
            Dim typeName = toks(ti).Name
            Dim m = NextSig(toks, ti + 1, e)
            Dim size = ""
            If m < e AndAlso toks(m).IsSymbol("(") Then
                Dim c = CloseOf(toks, m)
                size = "(" & Join(toks, m + 1, c).Replace(" ", "") & ")"
                m = c + 1
            End If
            Dim mods As New StringBuilder, modsNoDefault As New StringBuilder
            Dim j = m
            While j < e
                Dim t = toks(j)
                If t.IsBlank Then
                    j += 1
                    Continue While
                End If
                If t.IsWord("IDENTITY") Then
                    col.AutoIncrement = True
                    Dim n = NextSig(toks, j + 1, e)
                    j = If(n < e AndAlso toks(n).IsSymbol("("), CloseOf(toks, n) + 1, j + 1)
                    mods.Append(" AUTO_INCREMENT") : modsNoDefault.Append(" AUTO_INCREMENT")
                    Continue While
                End If
                If t.IsWord("CONSTRAINT") Then
                    Dim n = NextSig(toks, j + 1, e)
                    Dim kw = NextSig(toks, n + 1, e)
                    If kw < e AndAlso toks(kw).IsWord("PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                        Dim kw2 = NextSig(toks, NextSig(toks, kw + 1, e) + 1, e)
                        While kw2 < e AndAlso toks(kw2).IsWord("CLUSTERED", "NONCLUSTERED") : kw2 = NextSig(toks, kw2 + 1, e) : End While
                        If kw2 < e AndAlso toks(kw2).IsSymbol("(") Then
                            col.Constraint = TableConstraint(toks, j, e)
                            Exit While
                        End If
                    End If
                    j = kw
                    Continue While
                End If
                If t.IsWord("CLUSTERED", "NONCLUSTERED", "ROWGUIDCOL") Then
                    j += 1
                    Continue While
                End If
                If t.IsWord("COLLATE") Then
                    j = NextSig(toks, j + 1, e) + 1
                    Continue While
                End If
                If t.IsWord("WITH") Then
                    Dim n = NextSig(toks, j + 1, e)
                    If n < e AndAlso toks(n).IsWord("VALUES") Then
                        j = n + 1
                        Continue While
                    End If
                End If
                If t.IsWord("NOT") Then
                    Dim n = NextSig(toks, j + 1, e)
                    If n < e AndAlso toks(n).IsWord("NULL") Then col.NotNull = True
                End If
                If t.IsWord("PRIMARY") Then col.PrimaryKey = True
                If t.IsWord("DEFAULT") Then
                    Dim v = NextSig(toks, j + 1, e)
                    Dim ve = OperandEnd(toks, v, e)
                    If ve < 0 Then ve = v + 1
                    col.DefaultExpr = Join(toks, v, ve).Trim
                    mods.Append(" DEFAULT ").Append(col.DefaultExpr)
                    j = ve
                    Continue While
                End If
                mods.Append(" ").Append(t.Text) : modsNoDefault.Append(" ").Append(t.Text)
                j += 1
            End While
            Dim head = col.Name & " " & ColumnType(typeName, size)
            col.Text = head & mods.ToString
            col.TextWithoutDefault = head & modsNoDefault.ToString
            Return col
        End Function

        ' CONSTRAINT [PK_x] PRIMARY KEY CLUSTERED (…) WITH (…) ON [PRIMARY] → CONSTRAINT [PK_x] PRIMARY KEY (…), and
        ' CREATE [UNIQUE] [NON]CLUSTERED INDEX x ON t (…) INCLUDE (…) WITH (…) ON [PRIMARY] → CREATE INDEX x ON t (…)
        Private Function TableConstraint(toks As List(Of Token), s As Integer, e As Integer) As String
            Dim sb As New StringBuilder
            Dim j = s
            Dim closedList = False
            While j < e
                Dim t = toks(j)
                If t.IsWord("CLUSTERED", "NONCLUSTERED") Then
                    j = NextSig(toks, j + 1, e)
                    Continue While
                End If
                ' INCLUDE (…), WITH (…) and ON [PRIMARY] after the column list have no MariaDB meaning.
                If closedList AndAlso t.IsWord("ON", "WITH", "INCLUDE") Then Exit While
                If t.IsSymbol("(") AndAlso Not closedList Then
                    Dim c = CloseOf(toks, j)
                    sb.Append(Join(toks, j, c + 1))
                    j = c + 1
                    closedList = True
                    Continue While
                End If
                sb.Append(t.Text)
                j += 1
            End While
            Return sb.ToString.Trim
        End Function

        ' The columns of a PRIMARY KEY / UNIQUE / KEY list.
        Private Function KeyColumns(constraint As String) As List(Of String)
            Dim result As New List(Of String)
            Dim toks = Tokenize(constraint)
            For j = 0 To toks.Count - 1
                If toks(j).IsSymbol("(") Then
                    For Each r In Args(toks, j)
                        Dim n = NextSig(toks, r(0), r(1))
                        If n < r(1) Then result.Add(toks(n).Name.ToLowerInvariant)
                    Next
                    Exit For
                End If
            Next
            Return result
        End Function

        Private Function CreateStatement(sql As String) As String
            Dim toks = Tokenize(sql)
            Dim i = NextSig(toks, NextSig(toks, 0) + 1)
            If i >= toks.Count Then Return sql
            If toks(i).IsWord("TABLE") Then Return CreateTable(toks, i)
            Return TableConstraint(toks, 0, toks.Count)
        End Function

        Private Function CreateTable(toks As List(Of Token), tableWord As Integer) As String
            Dim open = tableWord
            While open < toks.Count AndAlso Not toks(open).IsSymbol("(") : open += 1 : End While
            If open >= toks.Count Then Return Join(toks)
            Dim elements As New List(Of String)
            Dim keyed As New HashSet(Of String)
            Dim autoCols As New List(Of String)
            For Each r In Args(toks, open)
                Dim k = NextSig(toks, r(0), r(1))
                If k >= r(1) Then Continue For
                If toks(k).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX", "KEY") Then
                    Dim c = TableConstraint(toks, r(0), r(1))
                    elements.Add(c)
                    If Not toks(k).IsWord("FOREIGN", "CHECK") Then keyed.UnionWith(KeyColumns(c))
                Else
                    Dim col = ReadColumn(toks, r(0), r(1))
                    elements.Add(col.Text)
                    If col.PrimaryKey Then keyed.Add(Tokenize(col.Name)(0).Name.ToLowerInvariant)
                    If col.AutoIncrement Then autoCols.Add(col.Name)
                    If col.Constraint IsNot Nothing Then
                        elements.Add(col.Constraint)
                        keyed.UnionWith(KeyColumns(col.Constraint))
                    End If
                End If
            Next
            ' MariaDB wants an AUTO_INCREMENT column to be a key; SQL Server does not.
            For Each c In autoCols
                If Not keyed.Contains(Tokenize(c)(0).Name.ToLowerInvariant) Then elements.Add("KEY (" & c & ")")
            Next
            Return Join(toks, 0, open).TrimEnd & " (" & String.Join(", ", elements) & ")"
        End Function

        Private Function AlterTable(sql As String) As String
            Dim toks = Tokenize(sql)
            Dim tw = NextSig(toks, NextSig(toks, 0) + 1)
            If tw >= toks.Count OrElse Not toks(tw).IsWord("TABLE") Then Return sql
            Dim tn = NextSig(toks, tw + 1)
            Dim tableEnd = tn + 1
            While tableEnd + 1 < toks.Count AndAlso toks(tableEnd).IsSymbol(".") : tableEnd += 2 : End While
            Dim table = toks(tableEnd - 1).Name
            Dim head = Join(toks, 0, tableEnd).Trim & " "
            Dim a = NextSig(toks, tableEnd)
            If a >= toks.Count Then Return sql
            Dim actions As New List(Of String)
            Dim after As New List(Of String)
            Dim action = toks(a).Text.ToUpperInvariant
            Dim rest = NextSig(toks, a + 1)
            Select Case action
                Case "ADD"
                    For Each r In TopLevelItems(toks, rest, toks.Count)
                        Dim k = NextSig(toks, r(0), r(1))
                        If toks(k).IsWord("CONSTRAINT") Then
                            Dim kw = NextSig(toks, NextSig(toks, k + 1) + 1)
                            If toks(kw).IsWord("DEFAULT") Then
                                ' ADD CONSTRAINT DF_x DEFAULT v FOR c
                                Dim forAt = kw
                                While forAt < r(1) AndAlso Not toks(forAt).IsWord("FOR") : forAt += 1 : End While
                                actions.Add("ALTER COLUMN " & Join(toks, forAt + 1, r(1)).Trim & " SET DEFAULT " & Join(toks, kw + 1, forAt).Trim)
                                Continue For
                            End If
                            actions.Add("ADD " & TableConstraint(toks, r(0), r(1)))
                        ElseIf toks(k).IsWord("PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                            actions.Add("ADD " & TableConstraint(toks, r(0), r(1)))
                        Else
                            Dim col = ReadColumn(toks, r(0), r(1))
                            ' A nullable column added with a default keeps NULL in the rows already there.
                            Dim withValues = Join(toks, r(0), r(1)).ToUpperInvariant.Contains("WITH VALUES")
                            If col.DefaultExpr IsNot Nothing AndAlso Not col.NotNull AndAlso Not withValues Then
                                actions.Add("ADD " & col.TextWithoutDefault)
                                after.Add(head & "ALTER COLUMN " & col.Name & " SET DEFAULT " & col.DefaultExpr)
                            Else
                                actions.Add("ADD " & col.Text)
                            End If
                            If col.AutoIncrement AndAlso Not col.PrimaryKey Then actions.Add("ADD KEY (" & col.Name & ")")
                            If col.Constraint IsNot Nothing Then actions.Add("ADD " & col.Constraint)
                        End If
                    Next
                Case "ALTER"
                    ' ALTER COLUMN c type [NULL | NOT NULL]: MODIFY would drop the default, which SQL Server keeps.
                    Dim c = NextSig(toks, rest + 1)
                    Dim col = ReadColumn(toks, c, toks.Count)
                    Dim text = col.Text
                    Dim info = FindColumn(table, Tokenize(col.Name)(0).Name)
                    If info IsNot Nothing Then
                        If info.DefaultExpr IsNot Nothing AndAlso col.DefaultExpr Is Nothing Then text &= " DEFAULT " & info.DefaultExpr
                        If info.IsAutoIncrement AndAlso Not col.AutoIncrement Then text &= " AUTO_INCREMENT"
                    End If
                    actions.Add("MODIFY COLUMN " & text)
                Case "DROP"
                    If toks(rest).IsWord("CONSTRAINT") Then
                        Dim n = NextSig(toks, rest + 1)
                        Dim name = toks(n).Name
                        If Not name.StartsWith("PK", StringComparison.OrdinalIgnoreCase) Then Return sql
                        actions.Add("DROP PRIMARY KEY")
                    Else
                        Dim from = If(toks(rest).IsWord("COLUMN"), NextSig(toks, rest + 1), rest)
                        For Each r In TopLevelItems(toks, from, toks.Count)
                            Dim k = NextSig(toks, r(0), r(1))
                            If toks(k).IsWord("COLUMN") Then k = NextSig(toks, k + 1, r(1))
                            actions.Add("DROP COLUMN " & Join(toks, k, r(1)).Trim)
                        Next
                    End If
                Case Else
                    Return sql
            End Select
            Dim result = head & String.Join(", ", actions)
            For Each s In after
                result &= "; " & s
            Next
            Return result
        End Function

        Private Function TopLevelItems(toks As List(Of Token), a As Integer, b As Integer) As List(Of Integer())
            Dim result As New List(Of Integer())
            Dim depth = 0
            Dim start = a
            For j = a To b - 1
                If toks(j).IsSymbol("(") Then depth += 1
                If toks(j).IsSymbol(")") Then depth -= 1
                If depth = 0 AndAlso toks(j).IsSymbol(",") Then
                    result.Add({start, j})
                    start = j + 1
                End If
            Next
            If NextSig(toks, start, b) < b Then result.Add({start, b})
            Return result
        End Function

        Private Function FindColumn(table As String, column As String) As ColumnInfo
            If mColumns Is Nothing Then Return Nothing
            Dim cols = mColumns(table)
            If cols Is Nothing Then Return Nothing
            For Each c In cols
                If String.Equals(c.Name, column, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        ' INSERT INTO t VALUES / SELECT without a column list: SQL Server leaves out the IDENTITY column, MariaDB
        ' wants a value for every column.
        Private Function InsertColumns(sql As String) As String
            Dim toks = Tokenize(sql)
            Dim i = NextSig(toks, NextSig(toks, 0) + 1)
            If i < toks.Count AndAlso toks(i).IsWord("INTO") Then i = NextSig(toks, i + 1)
            If i >= toks.Count Then Return sql
            Dim tableEnd = i + 1
            While tableEnd + 1 < toks.Count AndAlso toks(tableEnd).IsSymbol(".") : tableEnd += 2 : End While
            Dim n = NextSig(toks, tableEnd)
            If n >= toks.Count OrElse Not toks(n).IsWord("VALUES", "SELECT") OrElse mColumns Is Nothing Then Return sql
            Dim cols = mColumns(toks(tableEnd - 1).Name)
            If cols Is Nothing OrElse Not cols.Exists(Function(c) c.IsAutoIncrement) Then Return sql
            Dim names As New List(Of String)
            For Each c In cols
                If Not c.IsAutoIncrement Then names.Add("[" & c.Name.Replace("]", "]]") & "]")
            Next
            Return Join(toks, 0, tableEnd) & " (" & String.Join(", ", names) & ") " & Join(toks, n, toks.Count)
        End Function

        ' SELECT … UNION SELECT … ORDER BY t.c: MariaDB sorts a UNION only by the names it gives out.
        Private Function UnionOrderBy(sql As String) As String
            Dim toks = Tokenize(sql)
            Dim depth = 0
            Dim union = False
            Dim orderAt = -1
            Dim firstFrom = -1
            For j = 0 To toks.Count - 1
                If toks(j).IsSymbol("(") Then depth += 1
                If toks(j).IsSymbol(")") Then depth -= 1
                If depth <> 0 Then Continue For
                If toks(j).IsWord("UNION") Then union = True
                If toks(j).IsWord("FROM") AndAlso firstFrom < 0 Then firstFrom = j
                If toks(j).IsWord("ORDER") Then orderAt = j
            Next
            If Not union OrElse orderAt < 0 OrElse firstFrom < 0 Then Return sql
            ' What the first SELECT gives out: expression → name.
            Dim outputs As New List(Of String())
            Dim s = NextSig(toks, NextSig(toks, 0) + 1)
            If toks(s).IsWord("DISTINCT", "ALL") Then s = NextSig(toks, s + 1)
            For Each r In TopLevelItems(toks, s, firstFrom)
                Dim itemToks = Tokenize(Join(toks, r(0), r(1)).Trim)
                Dim asAt = -1
                For j = 0 To itemToks.Count - 1
                    If itemToks(j).IsWord("AS") Then asAt = j
                Next
                Dim expr = If(asAt >= 0, Join(itemToks, 0, asAt), Join(itemToks)).Trim
                Dim exprToks = Tokenize(expr)
                Dim lastName = exprToks(PrevSig(exprToks, exprToks.Count)).Name
                Dim name = If(asAt >= 0, itemToks(NextSig(itemToks, asAt + 1)).Name, lastName)
                outputs.Add({NameKey(expr), lastName.ToLowerInvariant, name})
            Next
            Dim byAt = NextSig(toks, orderAt + 1)
            Dim items As New List(Of String)
            For Each r In TopLevelItems(toks, byAt + 1, toks.Count)
                Dim itemToks = Tokenize(Join(toks, r(0), r(1)).Trim)
                Dim dirAt = PrevSig(itemToks, itemToks.Count)
                Dim direction = ""
                If itemToks(dirAt).IsWord("ASC", "DESC") Then
                    direction = " " & itemToks(dirAt).Text
                    itemToks = Tokenize(Join(itemToks, 0, dirAt).Trim)
                End If
                Dim expr = Join(itemToks)
                Dim lastName = itemToks(PrevSig(itemToks, itemToks.Count)).Name
                Dim found = outputs.Find(Function(o) o(0) = NameKey(expr))
                If found Is Nothing Then found = outputs.Find(Function(o) o(1) = lastName.ToLowerInvariant)
                If found IsNot Nothing Then
                    items.Add("[" & found(2).Replace("]", "]]") & "]" & direction)
                ElseIf itemToks.Count > 1 AndAlso itemToks(PrevSig(itemToks, PrevSig(itemToks, itemToks.Count))).IsSymbol(".") Then
                    items.Add("[" & lastName.Replace("]", "]]") & "]" & direction)
                Else
                    items.Add(expr & direction)
                End If
            Next
            Return Join(toks, 0, byAt + 1) & " " & String.Join(", ", items)
        End Function

        Private Function NameKey(expr As String) As String
            Dim sb As New StringBuilder
            For Each t In Tokenize(expr)
                If Not t.IsBlank Then sb.Append(If(t.Kind = TokenKind.Quoted, t.Name, t.Text).ToLowerInvariant).Append(" ")
            Next
            Return sb.ToString
        End Function

#End Region

    End Class

End Namespace

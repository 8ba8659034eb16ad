' Stands in for: nothing of its own. Part of the SQL Server stand-in (System.Data.OleDb / System.Data.SqlClient over
' MariaDB): splits the T-SQL text the program writes into tokens, so that TSqlRewriter can change only the forms
' MariaDB lacks and leave every other character as the program wrote it.
Imports System.Collections.Generic
Imports System.Text

Namespace SqlServerStandIn

    Friend Enum TokenKind
        Space
        Comment
        Word
        Quoted
        Literal
        Number
        Param
        Symbol
    End Enum

    Friend NotInheritable Class Token
        Public ReadOnly Kind As TokenKind
        Public ReadOnly Text As String

        Public Sub New(kind As TokenKind, text As String)
            Me.Kind = kind
            Me.Text = text
        End Sub

        ''' <summary>The name of a word or a [quoted] name, without its brackets or quotes.</summary>
        Public ReadOnly Property Name As String
            Get
                If Kind = TokenKind.Quoted Then
                    Dim close = If(Text(0) = "["c, "]", Text(0).ToString)
                    Return Text.Substring(1, Text.Length - 2).Replace(close & close, close)
                End If
                Return Text
            End Get
        End Property

        Public ReadOnly Property IsBlank As Boolean
            Get
                Return Kind = TokenKind.Space OrElse Kind = TokenKind.Comment
            End Get
        End Property

        ''' <summary>True for a bare word equal (case-insensitive) to one of the given words.</summary>
        Public Function IsWord(ParamArray words() As String) As Boolean
            If Kind <> TokenKind.Word Then Return False
            For Each w In words
                If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        ''' <summary>True for a bare or quoted name equal (case-insensitive) to the given one.</summary>
        Public Function IsName(name As String) As Boolean
            Return (Kind = TokenKind.Word OrElse Kind = TokenKind.Quoted) AndAlso
                String.Equals(Me.Name, name, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Function IsSymbol(s As String) As Boolean
            Return Kind = TokenKind.Symbol AndAlso Text = s
        End Function

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Friend Module TSqlTokens

        Public Function Tokenize(sql As String) As List(Of Token)
            Dim list As New List(Of Token)
            Dim i = 0
            Dim n = sql.Length
            While i < n
                Dim c = sql(i)
                Dim start = i
                Dim kind As TokenKind
                If Char.IsWhiteSpace(c) Then
                    While i < n AndAlso Char.IsWhiteSpace(sql(i)) : i += 1 : End While
                    kind = TokenKind.Space
                ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                    While i < n AndAlso sql(i) <> ControlChars.Lf : i += 1 : End While
                    kind = TokenKind.Comment
                ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                    Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    i = If(e < 0, n, e + 2)
                    kind = TokenKind.Comment
                ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                    If c <> "'"c Then i += 1
                    i = CloseQuote(sql, i, "'"c)
                    kind = TokenKind.Literal
                ElseIf c = "["c Then
                    i = CloseQuote(sql, i, "]"c)
                    kind = TokenKind.Quoted
                ElseIf c = """"c OrElse c = "`"c Then
                    i = CloseQuote(sql, i, c)
                    kind = TokenKind.Quoted
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                    If c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                        i += 2
                        While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                    Else
                        While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                        If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso
                                (Char.IsDigit(sql(i + 1)) OrElse ((sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) AndAlso i + 2 < n AndAlso Char.IsDigit(sql(i + 2)))) Then
                            i += 2
                            While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                        End If
                    End If
                    kind = TokenKind.Number
                ElseIf c = "?"c Then
                    i += 1
                    kind = TokenKind.Param
                ElseIf c = "@"c AndAlso i + 1 < n AndAlso IsWordChar(sql(i + 1)) Then
                    i += 1
                    While i < n AndAlso IsWordChar(sql(i)) : i += 1 : End While
                    ' @@IDENTITY and the like are functions, @name a parameter.
                    kind = If(sql(start + 1) = "@"c, TokenKind.Word, TokenKind.Param)
                ElseIf IsWordChar(c) Then
                    While i < n AndAlso IsWordChar(sql(i)) : i += 1 : End While
                    kind = TokenKind.Word
                Else
                    i += 1
                    If i < n Then
                        Dim two = sql.Substring(start, 2)
                        If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" Then i += 1
                    End If
                    kind = TokenKind.Symbol
                End If
                list.Add(New Token(kind, sql.Substring(start, i - start)))
            End While
            Return list
        End Function

        Private Function IsWordChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "$"c OrElse c = "@"c
        End Function

        ' Returns the index after the closing quote; a doubled quote stands for one.
        Private Function CloseQuote(sql As String, i As Integer, close As Char) As Integer
            i += 1
            While i < sql.Length
                If sql(i) = close Then
                    If i + 1 < sql.Length AndAlso sql(i + 1) = close Then
                        i += 2
                    Else
                        Return i + 1
                    End If
                Else
                    i += 1
                End If
            End While
            Return i
        End Function

        ''' <summary>Index of the first significant token at or after i (toks.Count when none).</summary>
        Public Function NextSig(toks As List(Of Token), i As Integer, Optional upTo As Integer = -1) As Integer
            If upTo < 0 Then upTo = toks.Count
            While i < upTo AndAlso toks(i).IsBlank : i += 1 : End While
            Return i
        End Function

        ''' <summary>Index of the last significant token before i (-1 when none).</summary>
        Public Function PrevSig(toks As List(Of Token), i As Integer, Optional from As Integer = 0) As Integer
            i -= 1
            While i >= from AndAlso toks(i).IsBlank : i -= 1 : End While
            Return If(i < from, -1, i)
        End Function

        ''' <summary>For toks(i) = "(", the index of its closing ")" (or the end).</summary>
        Public Function CloseOf(toks As List(Of Token), i As Integer) As Integer
            Dim depth = 0
            For j = i To toks.Count - 1
                If toks(j).IsSymbol("(") Then
                    depth += 1
                ElseIf toks(j).IsSymbol(")") Then
                    depth -= 1
                    If depth = 0 Then Return j
                End If
            Next
            Return toks.Count
        End Function

        ''' <summary>The comma-separated arguments between toks(open) = "(" and its ")", as [start, end) ranges.</summary>
        Public Function Args(toks As List(Of Token), open As Integer) As List(Of Integer())
            Dim result As New List(Of Integer())
            Dim close = CloseOf(toks, open)
            Dim depth = 0
            Dim start = open + 1
            For j = open + 1 To close - 1
                If toks(j).IsSymbol("(") Then
                    depth += 1
                ElseIf toks(j).IsSymbol(")") Then
                    depth -= 1
                ElseIf depth = 0 AndAlso toks(j).IsSymbol(",") Then
                    result.Add({start, j})
                    start = j + 1
                End If
            Next
            result.Add({start, close})
            Return result
        End Function

        Public Function Join(toks As List(Of Token), a As Integer, b As Integer) As String
            Dim sb As New StringBuilder
            For j = a To Math.Min(b, toks.Count) - 1
                sb.Append(toks(j).Text)
            Next
            Return sb.ToString
        End Function

        Public Function Join(toks As List(Of Token)) As String
            Return Join(toks, 0, toks.Count)
        End Function

        ''' <summary>The first significant word of a statement, upper case ("" when none).</summary>
        Public Function FirstWord(toks As List(Of Token)) As String
            Dim i = NextSig(toks, 0)
            If i < toks.Count AndAlso toks(i).Kind = TokenKind.Word Then Return toks(i).Text.ToUpperInvariant
            Return ""
        End Function
    End Module

End Namespace

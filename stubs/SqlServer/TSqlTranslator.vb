' Stand-in for SQL Server, written for this project: T-SQL tokens, and the translation of
' one T-SQL statement into SQLite SQL (names, TOP, CONVERT/CAST, ISNULL, "+" on strings,
' date functions, UPDATE ... FROM ... JOIN, CREATE TABLE/INDEX), giving the SQL Server type
' of each select-list item where it can be told from the statement.

Public Enum TK
    Word
    Name
    Str
    Num
    Var
    Sym
    Bin
End Enum

Public Class Token
    Public Kind As TK
    Public Text As String

    Public Sub New(kind As TK, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub

    Public Function IsWord(w As String) As Boolean
        Return Kind = TK.Word AndAlso String.Equals(Text, w, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function IsSym(s As String) As Boolean
        Return Kind = TK.Sym AndAlso Text = s
    End Function

    ''' <summary>T-SQL text that tokenizes back to this token.</summary>
    Public Function ToSql() As String
        If Kind = TK.Str Then Return "N'" & Text.Replace("'", "''") & "'"
        If Kind = TK.Name Then Return "[" & Text.Replace("]", "]]") & "]"
        Return Text
    End Function

    Public Shared Function Join(toks As IEnumerable(Of Token)) As String
        Return String.Join(" ", toks.Select(Function(t) t.ToSql()))
    End Function
End Class

Public Module Lexer
    Public Function Tokenize(sql As String) As List(Of Token)
        Dim l As New List(Of Token), i = 0, n = sql.Length
        While i < n
            Dim c = sql(i), j = i + 1
            If Char.IsWhiteSpace(c) Then
                i += 1
                Continue While
            ElseIf c = "-"c AndAlso j < n AndAlso sql(j) = "-"c Then
                While j < n AndAlso sql(j) <> ChrW(10) : j += 1 : End While
            ElseIf c = "/"c AndAlso j < n AndAlso sql(j) = "*"c Then
                Dim depth = 1
                j += 1
                While j < n AndAlso depth > 0
                    If sql(j) = "/"c AndAlso j + 1 < n AndAlso sql(j + 1) = "*"c Then depth += 1 : j += 1
                    If sql(j) = "*"c AndAlso j + 1 < n AndAlso sql(j + 1) = "/"c Then depth -= 1 : j += 1
                    j += 1
                End While
            ElseIf c = "'"c OrElse c = "["c OrElse c = """"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < n AndAlso sql(j) = "'"c) Then
                If c = "N"c OrElse c = "n"c Then c = "'"c : j += 1
                Dim close = If(c = "["c, "]"c, c), sb As New StringBuilder()
                While j < n
                    If sql(j) = close Then
                        If j + 1 < n AndAlso sql(j + 1) = close Then
                            sb.Append(close) : j += 2
                            Continue While
                        End If
                        Exit While
                    End If
                    sb.Append(sql(j)) : j += 1
                End While
                j += 1
                l.Add(New Token(If(c = "'"c, TK.Str, TK.Name), sb.ToString()))
                i = j
                Continue While
            ElseIf c = "@"c Then
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_@#$".IndexOf(sql(j)) >= 0) : j += 1 : End While
                l.Add(New Token(TK.Var, sql.Substring(i, j - i)))
            ElseIf c = "0"c AndAlso j < n AndAlso (sql(j) = "x"c OrElse sql(j) = "X"c) Then
                j += 1
                While j < n AndAlso Uri.IsHexDigit(sql(j)) : j += 1 : End While
                l.Add(New Token(TK.Bin, sql.Substring(i, j - i)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < n AndAlso Char.IsDigit(sql(j))) Then
                While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                If j + 1 < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso (Char.IsDigit(sql(j + 1)) OrElse sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(sql(j)) : j += 1 : End While
                End If
                l.Add(New Token(TK.Num, sql.Substring(i, j - i)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_@#$".IndexOf(sql(j)) >= 0) : j += 1 : End While
                l.Add(New Token(TK.Word, sql.Substring(i, j - i)))
            Else
                If j < n AndAlso {"<=", ">=", "<>", "!=", "!<", "!>", "||", "+=", "-="}.Contains(sql.Substring(i, 2)) Then j += 1
                l.Add(New Token(TK.Sym, sql.Substring(i, j - i)))
            End If
            i = j
        End While
        Return l
    End Function
End Module

''' <summary>What the translator knows of one select-list item.</summary>
Public Class SelItem
    Public Name As String
    Public Type As SqlType
    Public Star As Boolean
End Class

Public Class Translator
    Private Shared ReadOnly Kw As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER", "CROSS", "FULL", "AS", "IS",
        "LIKE", "IN", "BETWEEN", "EXISTS", "CASE", "WHEN", "THEN", "ELSE", "END", "ORDER", "BY", "GROUP", "HAVING", "ASC", "DESC",
        "DISTINCT", "ALL", "UNION", "EXCEPT", "INTERSECT", "INSERT", "INTO", "VALUES", "UPDATE", "SET", "DELETE", "TOP", "ESCAPE",
        "COLLATE", "WITH", "OVER", "PARTITION", "DEFAULT", "PERCENT", "NULL", "ANY", "SOME"}

    Private Class It
        Public Kind As Char        ' P operand, O operator, C comparison, K keyword, "," comma, X other
        Public Text As String
        Public Type As SqlType
        Public Col As String       ' column name, when the operand is a plain name
        Public Qual As String      ' its qualifier (table or alias)
    End Class

    Private Class Lvl
        Public Items As List(Of It), Text As String, Sel As List(Of SelItem)
    End Class

    Private ReadOnly E As Engine
    Private ReadOnly Sc As Scope
    Private T As List(Of Token)
    Private ReadOnly Aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>Derived tables, (SELECT ...) AS alias: alias -> its select list (column names and types).</summary>
    Private ReadOnly Derived As New Dictionary(Of String, List(Of SelItem))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>Derived tables already translated, by the index of their SELECT token.</summary>
    Private ReadOnly Pre As New Dictionary(Of Integer, Lvl)
    ''' <summary>Variables the SQL refers to (lower case, without @), to be bound as parameters.</summary>
    Public ReadOnly Vars As New HashSet(Of String)
    ''' <summary>The statement's outer select list.</summary>
    Public Items As List(Of SelItem)

    Public Sub New(e As Engine, sc As Scope)
        Me.E = e
        Me.Sc = sc
    End Sub

    Private Shared Function Typ(text As String) As SqlType
        Return SqlType.Parse(text)
    End Function

    Public Function Translate(toks As List(Of Token)) As String
        T = Restructure(toks)
        ScanAliases()
        Dim lv = Level(0, T.Count)
        Items = lv.Sel
        Return lv.Text
    End Function

    ' ---------- statement-level rewrites ----------
    Private Function Restructure(toks As List(Of Token)) As List(Of Token)
        If toks.Count < 2 Then Return toks
        If toks(0).IsWord("INSERT") AndAlso Not toks(1).IsWord("INTO") Then
            toks = New List(Of Token)(toks)
            toks.Insert(1, New Token(TK.Word, "INTO"))
        ElseIf toks(0).IsWord("DELETE") AndAlso Not toks(1).IsWord("FROM") Then
            toks = New List(Of Token)(toks)
            toks.Insert(1, New Token(TK.Word, "FROM"))
        ElseIf toks(0).IsWord("UPDATE") Then
            Return UpdateFrom(toks)
        End If
        Return toks
    End Function

    Private Shared Function IndexAt0(toks As List(Of Token), start As Integer, word As String) As Integer
        Dim depth = 0
        For k = start To toks.Count - 1
            If toks(k).IsSym("(") Then depth += 1
            If toks(k).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso toks(k).IsWord(word) Then Return k
        Next
        Return -1
    End Function

    Private Shared Function IsJoinAt(toks As List(Of Token), k As Integer) As Boolean
        If toks(k).IsSym(",") Then Return True
        If k + 1 < toks.Count AndAlso toks(k + 1).IsSym("(") Then Return False
        Return {"INNER", "LEFT", "RIGHT", "FULL", "CROSS", "OUTER", "JOIN"}.Any(Function(w) toks(k).IsWord(w))
    End Function

    ''' <summary>UPDATE t SET ... FROM t JOIN u ON c WHERE w  ->  UPDATE t SET ... FROM u WHERE (c) AND (w)</summary>
    Private Function UpdateFrom(toks As List(Of Token)) As List(Of Token)
        Dim iSet = IndexAt0(toks, 1, "SET"), iFrom = If(iSet < 0, -1, IndexAt0(toks, iSet + 1, "FROM"))
        If iFrom < 0 Then Return toks
        Dim iWhere = IndexAt0(toks, iFrom + 1, "WHERE")
        If iWhere < 0 Then iWhere = toks.Count
        Dim target = toks(iSet - 1).Text
        Dim ents As New List(Of List(Of Token)())
        Dim j = iFrom + 1
        While j < iWhere
            Dim e = {New List(Of Token), New List(Of Token), New List(Of Token)}   ' join words, table reference, ON condition
            While j < iWhere AndAlso IsJoinAt(toks, j)
                e(0).Add(toks(j)) : j += 1
            End While
            Dim into = e(1), depth = 0
            While j < iWhere
                If depth = 0 AndAlso IsJoinAt(toks, j) Then Exit While
                If depth = 0 AndAlso into Is e(1) AndAlso toks(j).IsWord("ON") Then
                    into = e(2) : j += 1
                    Continue While
                End If
                If toks(j).IsSym("(") Then depth += 1
                If toks(j).IsSym(")") Then depth -= 1
                into.Add(toks(j)) : j += 1
            End While
            ents.Add(e)
        End While
        Dim idx = ents.FindIndex(Function(e) e(1).Count > 0 AndAlso e(1).Last().Text.Equals(target, StringComparison.OrdinalIgnoreCase))
        If idx < 0 Then Return toks
        Dim tgt = ents(idx), conds As New List(Of List(Of Token))
        If tgt(2).Count > 0 Then conds.Add(tgt(2))
        ents.RemoveAt(idx)
        If idx = 0 AndAlso ents.Count > 0 Then
            If ents(0)(2).Count > 0 Then conds.Add(ents(0)(2))
            ents(0) = {New List(Of Token), ents(0)(1), New List(Of Token)}
        End If
        Dim res As New List(Of Token) From {toks(0)}
        Dim ref = tgt(1), n = ref.Count
        If n >= 2 AndAlso Not ref(n - 2).IsSym(".") Then
            res.AddRange(ref.Take(If(ref(n - 2).IsWord("AS"), n - 2, n - 1)))
            res.Add(New Token(TK.Word, "AS")) : res.Add(ref(n - 1))
        Else
            res.AddRange(ref)
        End If
        res.Add(New Token(TK.Word, "SET"))
        Dim depth2 = 0, lhs = True
        For k = iSet + 1 To iFrom - 1
            Dim t = toks(k)
            If t.IsSym("(") Then depth2 += 1
            If t.IsSym(")") Then depth2 -= 1
            If depth2 = 0 AndAlso t.IsSym(",") Then lhs = True
            If depth2 = 0 AndAlso t.IsSym("=") Then lhs = False
            If lhs AndAlso depth2 = 0 AndAlso (t.IsSym(".") OrElse (k + 1 < iFrom AndAlso toks(k + 1).IsSym("."))) Then Continue For
            res.Add(t)
        Next
        If ents.Count > 0 Then
            res.Add(New Token(TK.Word, "FROM"))
            For Each en In ents
                res.AddRange(en(0)) : res.AddRange(en(1))
                If en(2).Count > 0 Then res.Add(New Token(TK.Word, "ON")) : res.AddRange(en(2))
            Next
        End If
        If iWhere < toks.Count Then conds.Add(toks.GetRange(iWhere + 1, toks.Count - iWhere - 1))
        For k = 0 To conds.Count - 1
            res.Add(New Token(TK.Word, If(k = 0, "WHERE", "AND")))
            res.Add(New Token(TK.Sym, "(")) : res.AddRange(conds(k)) : res.Add(New Token(TK.Sym, ")"))
        Next
        Return res
    End Function

    Private Sub ScanAliases()
        For k = 0 To T.Count - 2
            If Not {"FROM", "JOIN", "UPDATE", "INTO"}.Any(Function(w) T(k).IsWord(w)) Then Continue For
            Dim j = k + 1
            If T(j).Kind <> TK.Word AndAlso T(j).Kind <> TK.Name Then Continue For
            While j + 2 < T.Count AndAlso T(j + 1).IsSym(".")
                j += If(T(j + 2).IsSym("."), 1, 2)
            End While
            Dim name = T(j).Text, a = j + 1
            Aliases(name) = name
            If a < T.Count AndAlso T(a).IsWord("AS") Then a += 1
            If a < T.Count AndAlso (T(a).Kind = TK.Name OrElse (T(a).Kind = TK.Word AndAlso Not Kw.Contains(T(a).Text) AndAlso Not Parser.IsStmtWord(T(a).Text))) Then Aliases(T(a).Text) = name
        Next
    End Sub

    ' ---------- expressions ----------
    Private Function Match(i As Integer) As Integer
        Dim depth = 0
        For k = i To T.Count - 1
            If T(k).IsSym("(") Then depth += 1
            If T(k).IsSym(")") Then depth -= 1
            If depth = 0 Then Return k
        Next
        Throw New TSqlError("Incorrect syntax: missing ')'.", 102)
    End Function

    Private Function MatchCase(i As Integer) As Integer
        Dim depth = 0, cases = 0
        For k = i To T.Count - 1
            If T(k).IsSym("(") Then depth += 1
            If T(k).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso T(k).IsWord("CASE") Then cases += 1
            If depth = 0 AndAlso T(k).IsWord("END") Then cases -= 1
            If cases = 0 Then Return k
        Next
        Throw New TSqlError("Incorrect syntax: CASE without END.", 102)
    End Function

    Private Function SplitArgs(a As Integer, b As Integer) As List(Of Tuple(Of Integer, Integer))
        Dim l As New List(Of Tuple(Of Integer, Integer)), depth = 0, st = a
        For k = a To b
            If k = b OrElse (depth = 0 AndAlso T(k).IsSym(",")) Then
                If k > st OrElse k < b Then l.Add(Tuple.Create(st, k))
                st = k + 1
            ElseIf T(k).IsSym("(") Then
                depth += 1
            ElseIf T(k).IsSym(")") Then
                depth -= 1
            End If
        Next
        Return l
    End Function

    Private Function TokText(a As Integer, b As Integer) As String
        Return String.Join(" ", T.Skip(a).Take(b - a).Select(Function(x) x.Text))
    End Function

    Private Shared Function P(text As String, type As SqlType) As It
        Return New It With {.Kind = "P"c, .Text = text, .Type = type}
    End Function

    Private Function Level(r As Tuple(Of Integer, Integer)) As Lvl
        Return Level(r.Item1, r.Item2)
    End Function

    Private Function Level(a As Integer, b As Integer) As Lvl
        Dim items As New List(Of It), limit As String = Nothing, i = a
        ' derived tables are translated first, so their columns have types wherever the alias is used
        While i < b
            If Not T(i).IsSym("(") Then i += 1 : Continue While
            Dim j = Match(i), al = j + 1
            If al < b AndAlso T(al).IsWord("AS") Then al += 1
            If i > a AndAlso {"FROM", "JOIN", "APPLY"}.Any(Function(w) T(i - 1).IsWord(w)) AndAlso T(i + 1).IsWord("SELECT") AndAlso al < b AndAlso
               (T(al).Kind = TK.Name OrElse (T(al).Kind = TK.Word AndAlso Not Kw.Contains(T(al).Text) AndAlso Not Parser.IsStmtWord(T(al).Text))) Then
                Dim lv = Level(i + 1, j)
                Pre(i + 1) = lv
                If lv.Sel IsNot Nothing Then Derived(T(al).Text) = lv.Sel
            End If
            i = j + 1
        End While
        i = a
        While i < b
            Dim tok = T(i)
            Select Case tok.Kind
                Case TK.Str
                    ' Every string literal is typed nvarchar here, with or without the N prefix,
                    ' while SQL Server types a plain 'abc' as varchar(3) and only N'abc' as
                    ' nvarchar(3).
                    items.Add(P("'" & tok.Text.Replace("'", "''") & "'", New SqlType With {.Name = "nvarchar", .Length = Math.Max(1, tok.Text.Length)}))
                    i += 1
                Case TK.Num
                    ' Integer literals of more than nine digits are typed bigint here, while SQL
                    ' Server keeps any integer literal up to 2147483647 as int (so 1000000000
                    ' stays int) and types larger ones as numeric. SQL Server also gives a decimal
                    ' literal such as 1.25 the type numeric(3,2), not numeric(38,2).
                    items.Add(P(tok.Text, If(tok.Text.Contains(".") OrElse tok.Text.Contains("e") OrElse tok.Text.Contains("E"),
                        If(tok.Text.ToLowerInvariant().Contains("e"), Typ("float"), Typ("numeric(38," & (tok.Text.Length - tok.Text.IndexOf("."c) - 1) & ")")),
                        If(tok.Text.Length > 9, Typ("bigint"), Typ("int")))))
                    i += 1
                Case TK.Bin
                    Dim hex = tok.Text.Substring(2)
                    items.Add(P("x'" & If(hex.Length Mod 2 = 1, "0", "") & hex & "'", Typ("varbinary(max)")))
                    i += 1
                Case TK.Var
                    items.Add(VarItem(tok.Text))
                    i += 1
                Case TK.Sym
                    Dim s = tok.Text
                    If s = "(" Then
                        Dim j = Match(i), inner As Lvl = Nothing
                        If Not Pre.TryGetValue(i + 1, inner) Then inner = Level(i + 1, j)
                        Dim ty = If(i + 1 < j AndAlso T(i + 1).IsWord("SELECT"), If(inner.Sel IsNot Nothing AndAlso inner.Sel.Count > 0, inner.Sel(0).Type, Nothing),
                                    ExprType(inner.Items, 0, inner.Items.Count))
                        Dim p_ = P("(" & inner.Text & ")", ty)
                        If items.Count >= 2 AndAlso items.Last().Kind = "K"c AndAlso items.Last().Text = "OVER" AndAlso items(items.Count - 2).Kind = "P"c Then
                            items.RemoveAt(items.Count - 1)
                            items.Last().Text &= " OVER " & p_.Text
                        Else
                            items.Add(p_)
                        End If
                        i = j + 1
                        Continue While
                    End If
                    If s <> ";" Then items.Add(New It With {.Kind = If({"=", "<", ">", "<=", ">=", "<>", "!=", "!<", "!>"}.Contains(s), "C"c,
                        If(s = ",", ","c, If("+-*/%&|^~".Contains(s), "O"c, "X"c))), .Text = s})
                    i += 1
                Case Else
                    Dim u = tok.Text.ToUpperInvariant()
                    If tok.Kind = TK.Word AndAlso Kw.Contains(u) AndAlso Not ((u = "LEFT" OrElse u = "RIGHT") AndAlso i + 1 < b AndAlso T(i + 1).IsSym("(")) Then
                        i = Keyword(items, u, i, b, limit)
                    ElseIf tok.Kind = TK.Word AndAlso u = "CURRENT_TIMESTAMP" Then
                        items.Add(P("getdate()", Typ("datetime")))
                        i += 1
                    Else
                        i = NameOrCall(items, i, b)
                    End If
            End Select
        End While
        items = Chains(items)
        DateCompares(items)
        Dim sel = SelectList(items)
        Dim text = String.Join(" ", items.Select(Function(x) x.Text))
        If limit IsNot Nothing Then text &= " LIMIT " & limit
        Return New Lvl With {.Items = items, .Text = text, .Sel = sel}
    End Function

    Private Function Keyword(items As List(Of It), u As String, i As Integer, b As Integer, ByRef limit As String) As Integer
        Select Case u
            Case "SELECT"
                items.Add(New It With {.Kind = "K"c, .Text = u})
                i += 1
                If i < b AndAlso (T(i).IsWord("DISTINCT") OrElse T(i).IsWord("ALL")) Then
                    items.Add(New It With {.Kind = "K"c, .Text = T(i).Text.ToUpperInvariant()})
                    i += 1
                End If
                If i < b AndAlso T(i).IsWord("TOP") Then
                    If T(i + 1).IsSym("(") Then
                        Dim j = Match(i + 1)
                        limit = Level(i + 2, j).Text
                        i = j + 1
                    Else
                        limit = Level(i + 1, i + 2).Text
                        i += 2
                    End If
                    ' PERCENT drops the limit, so TOP 10 PERCENT returns every row here, where SQL
                    ' Server returns that share of the rows. WITH TIES is skipped too, so rows
                    ' tied with the last one are cut off, while SQL Server includes them.
                    If i < b AndAlso T(i).IsWord("PERCENT") Then limit = Nothing : i += 1
                    If i + 1 < b AndAlso T(i).IsWord("WITH") AndAlso T(i + 1).IsWord("TIES") Then i += 2
                End If
                Return i
            Case "CASE"
                Dim j = MatchCase(i), inner = Level(i + 1, j)
                items.Add(P("CASE " & inner.Text & " END", CaseType(inner.Items)))
                Return j + 1
            Case "NULL"
                items.Add(P("NULL", Nothing))
                Return i + 1
            Case "COLLATE"
                items.Add(New It With {.Kind = "K"c, .Text = If(T(i + 1).Text.ToUpperInvariant().Contains("_CS"), "COLLATE BINARY", "COLLATE TSQLCI")})
                Return i + 2
            Case "WITH"
                ' Table hints after a table name, such as WITH (NOLOCK), are dropped here, while
                ' SQL Server applies them to locking and plan choice.
                If i + 1 < b AndAlso T(i + 1).IsSym("(") AndAlso items.Count > 0 AndAlso items.Last().Kind = "P"c Then Return Match(i + 1) + 1  ' table hint
        End Select
        items.Add(New It With {.Kind = "K"c, .Text = u})
        Return i + 1
    End Function

    Private Function VarItem(v As String) As It
        Select Case v.ToUpperInvariant()
            Case "@@ROWCOUNT" : Vars.Add("__rowcount") : Return P("@__rowcount", Typ("int"))
            Case "@@TRANCOUNT" : Vars.Add("__trancount") : Return P("@__trancount", Typ("int"))
            ' @@IDENTITY and SCOPE_IDENTITY() give the same expression here. SQL Server tells them
            ' apart: @@IDENTITY also sees identity values inserted by triggers in other scopes.
            Case "@@IDENTITY" : Return P("last_insert_rowid()", Typ("numeric(38,0)"))
            ' @@ERROR is always 0 here, where SQL Server gives the error number of the previous
            ' statement. @@SPID is always 51 rather than the current session's id, and @@VERSION
            ' is a fixed string rather than build and platform details.
            Case "@@ERROR" : Return P("0", Typ("int"))
            Case "@@SPID" : Return P("51", Typ("smallint"))
            Case "@@VERSION" : Return P("'Microsoft SQL Server (SQLite stand-in)'", Typ("nvarchar(100)"))
        End Select
        Dim name = v.Substring(1).ToLowerInvariant(), var As Var = Nothing
        If Not Sc.Vars.TryGetValue(name, var) Then Throw New TSqlError("Must declare the scalar variable """ & v & """.", 137)
        Vars.Add(name)
        Return P("@" & name, var.Type)
    End Function

    Private Function NameOrCall(items As List(Of It), i As Integer, b As Integer) As Integer
        Dim parts As New List(Of String) From {T(i).Text}
        Dim j = i + 1
        While j + 1 < b AndAlso T(j).IsSym(".")
            If T(j + 1).IsSym(".") Then
                parts.Add("") : j += 1
            ElseIf T(j + 1).Kind = TK.Word OrElse T(j + 1).Kind = TK.Name OrElse T(j + 1).IsSym("*") Then
                parts.Add(T(j + 1).Text) : j += 2
            Else
                Exit While
            End If
        End While
        Dim prevK = If(items.Count > 0 AndAlso items.Last().Kind = "K"c, items.Last().Text, "")
        If j < b AndAlso T(j).IsSym("(") AndAlso Not {"INTO", "FROM", "JOIN", "UPDATE"}.Contains(prevK) Then
            Dim k = Match(j)
            items.Add(FuncCall(parts.Last(), j, k))
            Return k + 1
        End If
        Dim p_ = New List(Of String)(parts)
        For k = p_.Count - 2 To 0 Step -1
            If p_(k) = "" OrElse p_(k).Equals("dbo", StringComparison.OrdinalIgnoreCase) Then p_.RemoveAt(k)
        Next
        If parts.Count >= 3 AndAlso p_.Count >= 2 Then
            Dim db = E.Dbs.FirstOrDefault(Function(d) d.Equals(p_(0), StringComparison.OrdinalIgnoreCase))
            If db IsNot Nothing Then p_(0) = If(db.Equals(E.Db, StringComparison.OrdinalIgnoreCase), "main", db)
        End If
        Dim it = P(String.Join(".", p_.Select(Function(x) If(x = "*", "*", "[" & x.Replace("]", "]]") & "]"))), Nothing)
        If p_.Last() <> "*" Then
            it.Col = p_.Last()
            Dim q = If(p_.Count >= 2, p_(p_.Count - 2), Nothing), table As String = Nothing
            it.Qual = q
            Dim dt As List(Of SelItem) = Nothing
            If q IsNot Nothing AndAlso Derived.TryGetValue(q, dt) Then
                Dim si = dt.FirstOrDefault(Function(x) x.Name IsNot Nothing AndAlso x.Name.Equals(it.Col, StringComparison.OrdinalIgnoreCase))
                If si IsNot Nothing Then it.Type = si.Type
            Else
                If q IsNot Nothing AndAlso Not Aliases.TryGetValue(q, table) Then table = q
                Dim cd = E.FindColumn(table, it.Col, Aliases.Values)
                If cd IsNot Nothing Then it.Type = cd.Type
            End If
        End If
        items.Add(it)
        Return j
    End Function

    Private Function FuncCall(fname As String, j As Integer, k As Integer) As It
        Dim u = fname.ToUpperInvariant(), args = SplitArgs(j + 1, k)
        Select Case u
            Case "CAST", "TRY_CAST"
                Dim asAt = IndexAt0(T.GetRange(0, k), j + 1, "AS")
                Dim ct = SqlType.Parse(TokText(asAt + 1, k), 30)
                Return P("_conv('" & ct.ToString() & "', " & Level(j + 1, asAt).Text & ")", ct)
            Case "CONVERT", "TRY_CONVERT"
                Dim ct = SqlType.Parse(TokText(args(0).Item1, args(0).Item2), 30)
                Return P("_conv('" & ct.ToString() & "', " & Level(args(1)).Text & If(args.Count > 2, ", " & Level(args(2)).Text, "") & ")", ct)
            Case "DATEPART", "DATEADD", "DATEDIFF"
                Dim rest = args.Skip(1).Select(Function(r) Level(r).Text)
                Return P(u.ToLowerInvariant() & "('" & T(args(0).Item1).Text & "', " & String.Join(", ", rest) & ")", Typ(If(u = "DATEADD", "datetime", "int")))
            Case "SCOPE_IDENTITY"
                Return P("last_insert_rowid()", Typ("numeric(38,0)"))
            ' GETUTCDATE and SYSDATETIME both become the local getdate() typed datetime here. In
            ' SQL Server, GETUTCDATE returns UTC time and SYSDATETIME returns datetime2(7) with
            ' finer precision.
            Case "GETDATE", "GETUTCDATE", "SYSDATETIME"
                Return P("getdate()", Typ("datetime"))
        End Select
        Dim inner = Level(j + 1, k)
        Dim argTypes As New List(Of SqlType), st = 0
        For x = 0 To inner.Items.Count
            If x = inner.Items.Count OrElse inner.Items(x).Kind = ","c Then argTypes.Add(ExprType(inner.Items, st, x)) : st = x + 1
        Next
        Dim a0 = argTypes(0), name = u.ToLowerInvariant(), ty As SqlType = Nothing
        Dim textOf = If(a0 IsNot Nothing AndAlso a0.IsText, a0, Typ("nvarchar(4000)"))
        Select Case u
            Case "ISNULL" : name = "ifnull" : ty = If(a0, If(argTypes.Count > 1, argTypes(1), Nothing))
            ' COALESCE takes the type of its first argument with a known type here, while SQL
            ' Server uses the argument type with the highest data type precedence.
            Case "COALESCE" : ty = argTypes.FirstOrDefault(Function(x) x IsNot Nothing)
            Case "LEFT" : name = "_left" : ty = textOf
            Case "RIGHT" : name = "_right" : ty = textOf
            Case "SUBSTRING" : name = "substr" : ty = textOf
            Case "REPLACE", "REPLICATE", "SPACE", "STR", "CHAR", "NCHAR", "STUFF", "REVERSE" : ty = textOf
            Case "COUNT" : ty = Typ("int")
            Case "COUNT_BIG" : name = "count" : ty = Typ("bigint")
            Case "ROW_NUMBER", "RANK", "DENSE_RANK" : ty = Typ("bigint")
            Case "LEN", "CHARINDEX", "YEAR", "MONTH", "DAY", "ASCII", "UNICODE", "DATALENGTH" : ty = Typ("int")
            Case "NEWID" : ty = Typ("uniqueidentifier")
            Case "MAX", "MIN", "ABS", "ROUND", "FLOOR", "CEILING", "UPPER", "LOWER", "LTRIM", "RTRIM", "NULLIF" : ty = a0
            Case "SUM", "AVG"
                If a0 IsNot Nothing Then
                    Select Case a0.Name
                        Case "bit", "tinyint", "smallint", "int" : ty = Typ("int")
                        ' AVG shares SUM's typing here. In SQL Server, AVG over decimal(p,s) gives
                        ' decimal(38, max(s,6)), so AVG of a decimal(10,2) column has scale 6, not
                        ' 2.
                        Case "decimal", "numeric" : ty = Typ("decimal(38," & a0.Scale & ")")
                        Case "real" : ty = Typ("float")
                        Case Else : ty = a0
                    End Select
                End If
        End Select
        Return P(name & "(" & inner.Text & ")", ty)
    End Function

    Private Shared Function ExprType(items As List(Of It), a As Integer, b As Integer) As SqlType
        While a < b AndAlso items(a).Kind = "O"c AndAlso (items(a).Text = "-" OrElse items(a).Text = "+")
            a += 1
        End While
        If b - a = 1 AndAlso items(a).Kind = "P"c Then Return items(a).Type
        If b - a < 3 Then Return Nothing
        Dim best As SqlType = Nothing
        For k = a To b - 1
            If k Mod 2 = a Mod 2 Then
                If items(k).Kind <> "P"c OrElse items(k).Type Is Nothing OrElse items(k).Type.NumRank = 0 Then Return Nothing
                If best Is Nothing OrElse items(k).Type.NumRank > best.NumRank Then best = items(k).Type
            ElseIf items(k).Kind <> "O"c Then
                Return Nothing
            End If
        Next
        Return best
    End Function

    Private Shared Function CaseType(items As List(Of It)) As SqlType
        For Each start In {"THEN", "ELSE"}
            Dim a = items.FindIndex(Function(x) x.Kind = "K"c AndAlso x.Text = start)
            If a < 0 Then Continue For
            Dim b = items.FindIndex(a + 1, Function(x) x.Kind = "K"c AndAlso (x.Text = "WHEN" OrElse x.Text = "ELSE"))
            Dim ty = ExprType(items, a + 1, If(b < 0, items.Count, b))
            If ty IsNot Nothing Then Return ty
        Next
        Return Nothing
    End Function

    ''' <summary>A date column compared with a string literal or text variable: the string is read as a date, as SQL Server does.</summary>
    Private Shared Sub DateCompares(items As List(Of It))
        Dim isDate = Function(x As It) x.Kind = "P"c AndAlso x.Type IsNot Nothing AndAlso {"datetime", "smalldatetime", "date"}.Contains(x.Type.Name) AndAlso Not x.Text.StartsWith("'")
        Dim isText = Function(x As It) x.Kind = "P"c AndAlso (x.Text.StartsWith("'") OrElse (x.Text.StartsWith("@") AndAlso x.Type IsNot Nothing AndAlso x.Type.IsText))
        Dim conv = Sub(x As It) x.Text = "_conv('datetime', " & x.Text & ")"
        For k = 0 To items.Count - 3
            Dim op = items(k + 1)
            If op.Kind = "C"c Then
                If isDate(items(k)) AndAlso isText(items(k + 2)) Then conv(items(k + 2))
                If isText(items(k)) AndAlso isDate(items(k + 2)) Then conv(items(k))
            ElseIf op.Kind = "K"c AndAlso op.Text = "BETWEEN" AndAlso isDate(items(k)) Then
                If isText(items(k + 2)) Then conv(items(k + 2))
                If k + 4 < items.Count AndAlso isText(items(k + 4)) Then conv(items(k + 4))
            End If
        Next
    End Sub

    ' "+" chains: decided by operand types (text concatenates), or at run time by _add()
    Private Shared Function TermEnd(items As List(Of It), i As Integer) As Integer
        Dim j = i
        While j < items.Count AndAlso items(j).Kind = "O"c AndAlso (items(j).Text = "-" OrElse items(j).Text = "+" OrElse items(j).Text = "~")
            j += 1
        End While
        If j >= items.Count OrElse items(j).Kind <> "P"c Then Return -1
        j += 1
        While j + 1 < items.Count AndAlso items(j).Kind = "O"c AndAlso "*/%".Contains(items(j).Text)
            Dim k = TermEnd(items, j + 1)
            If k < 0 Then Exit While
            j = k
        End While
        Return j
    End Function

    Private Shared Function Chains(items As List(Of It)) As List(Of It)
        Dim res As New List(Of It), i = 0
        While i < items.Count
            Dim j = TermEnd(items, i)
            If j < 0 Then
                res.Add(items(i)) : i += 1
                Continue While
            End If
            Dim terms As New List(Of Tuple(Of Integer, Integer)) From {Tuple.Create(i, j)}, ops As New List(Of String)
            While j < items.Count AndAlso items(j).Kind = "O"c AndAlso (items(j).Text = "+" OrElse items(j).Text = "-")
                Dim k = TermEnd(items, j + 1)
                If k < 0 Then Exit While
                ops.Add(items(j).Text) : terms.Add(Tuple.Create(j + 1, k)) : j = k
            End While
            If ops.Contains("+") Then res.Add(MergeChain(items, terms, ops)) Else res.AddRange(items.GetRange(i, j - i))
            i = j
        End While
        Return res
    End Function

    Private Shared Function MergeChain(items As List(Of It), terms As List(Of Tuple(Of Integer, Integer)), ops As List(Of String)) As It
        Dim texts = terms.Select(Function(t) If(t.Item2 - t.Item1 = 1, items(t.Item1).Text,
                                                "(" & String.Join(" ", items.Skip(t.Item1).Take(t.Item2 - t.Item1).Select(Function(x) x.Text)) & ")")).ToList()
        Dim types = terms.Select(Function(t) ExprType(items, t.Item1, t.Item2)).ToList()
        ' One text operand turns the whole chain into concatenation here, so '1' + 1 gives '11'.
        ' SQL Server converts by data type precedence instead, giving 2 for that case and failing
        ' for 'a' + 1.
        If types.Any(Function(x) x IsNot Nothing AndAlso x.IsText) Then Return P("(" & String.Join(" || ", texts) & ")", Typ("nvarchar(4000)"))
        Dim s = texts(0)
        If types.All(Function(x) x IsNot Nothing AndAlso x.NumRank > 0) Then
            For k = 0 To ops.Count - 1
                s &= " " & ops(k) & " " & texts(k + 1)
            Next
            Return P(s, types.OrderByDescending(Function(x) x.NumRank).First())
        End If
        For k = 0 To ops.Count - 1
            s = If(ops(k) = "+", "_add(" & s & ", " & texts(k + 1) & ")", "(" & s & " - " & texts(k + 1) & ")")
        Next
        Return P(s, Nothing)
    End Function

    ''' <summary>The select list of this level's SELECT: names and types; rewrites "name = expr" as "expr AS name".</summary>
    Private Shared Function SelectList(ByRef items As List(Of It)) As List(Of SelItem)
        Dim s = items.FindIndex(Function(x) x.Kind = "K"c AndAlso x.Text = "SELECT")
        If s < 0 Then Return Nothing
        s += 1
        If s < items.Count AndAlso items(s).Kind = "K"c AndAlso (items(s).Text = "DISTINCT" OrElse items(s).Text = "ALL") Then s += 1
        Dim e = s
        While e < items.Count AndAlso Not (items(e).Kind = "K"c AndAlso {"FROM", "INTO", "WHERE", "GROUP", "ORDER", "UNION", "HAVING", "EXCEPT", "INTERSECT"}.Contains(items(e).Text))
            e += 1
        End While
        Dim sel As New List(Of SelItem), res = items.GetRange(0, s), st = s
        For k = s To e
            If k < e AndAlso items(k).Kind <> ","c Then Continue For
            Dim part = items.GetRange(st, k - st), n = part.Count
            If n > 2 AndAlso part(0).Kind = "P"c AndAlso part(0).Col IsNot Nothing AndAlso Not part(0).Text.Contains(".") AndAlso part(1).Kind = "C"c AndAlso part(1).Text = "=" Then
                part = part.Skip(2).Concat({New It With {.Kind = "K"c, .Text = "AS"}, part(0)}).ToList()
            End If
            Dim si As New SelItem
            If n >= 3 AndAlso part(n - 2).Kind = "K"c AndAlso part(n - 2).Text = "AS" Then
                si.Name = If(part(n - 1).Col, part(n - 1).Text.Trim("'"c))
                si.Type = ExprType(part, 0, n - 2)
            ElseIf n >= 2 AndAlso part(n - 1).Kind = "P"c AndAlso part(n - 1).Col IsNot Nothing AndAlso Not part(n - 1).Text.Contains(".") AndAlso part(n - 2).Kind = "P"c Then
                si.Name = part(n - 1).Col
                si.Type = ExprType(part, 0, n - 1)
            Else
                si.Type = ExprType(part, 0, n)
                si.Star = n = 1 AndAlso (part(0).Text = "*" OrElse part(0).Text.EndsWith(".*"))
                If n = 1 Then si.Name = part(0).Col
                ' t.Col gets its name as an alias, so ORDER BY Col means the output column as in SQL Server
                If n = 1 AndAlso si.Name IsNot Nothing AndAlso part(0).Text.Contains(".") Then
                    part.Add(New It With {.Kind = "K"c, .Text = "AS"})
                    part.Add(P("[" & si.Name.Replace("]", "]]") & "]", Nothing))
                End If
            End If
            sel.Add(si)
            res.AddRange(part)
            If k < e Then res.Add(items(k))
            st = k + 1
        Next
        res.AddRange(items.Skip(e))
        items = res
        Return sel
    End Function

    ' ---------- DDL ----------
    ''' <summary>CREATE TABLE: the SQLite statement, the table name and its columns as declared.</summary>
    Public Function CreateTable(toks As List(Of Token), ByRef table As String, ByRef cols As List(Of ColumnDef), ByRef seed As Long) As String
        T = toks
        Dim j = T.FindIndex(Function(x) x.IsSym("("))
        table = T(j - 1).Text
        cols = New List(Of ColumnDef)
        Dim pk As New List(Of String), extra As New List(Of String), defs As New List(Of String), colPk As New List(Of Boolean), colUq As New List(Of Boolean)
        seed = 1
        For Each r In SplitArgs(j + 1, Match(j))
            Dim a = r.Item1, b = r.Item2, x = a
            If T(x).IsWord("CONSTRAINT") Then x += 2
            If T(x).IsWord("PRIMARY") Then
                pk.AddRange(ParenNames(x, b))
            ElseIf T(x).IsWord("UNIQUE") Then
                extra.Add("UNIQUE (" & String.Join(", ", ParenNames(x, b).Select(Function(c) "[" & c & "]")) & ")")
            ElseIf Not {"FOREIGN", "CHECK", "INDEX"}.Any(Function(w) T(x).IsWord(w)) Then
                Dim cd As New ColumnDef With {.Table = table, .Name = T(a).Text, .Nullable = True}
                Dim y = a + 2
                If y < b AndAlso T(y).IsSym("(") Then y = Match(y) + 1
                cd.Type = SqlType.Parse(TokText(a + 1, y))
                Dim def As String = Nothing, isPk = False, isUq = False
                While y < b
                    If T(y).IsWord("IDENTITY") Then
                        cd.Identity = True : cd.Nullable = False
                        If y + 1 < b AndAlso T(y + 1).IsSym("(") Then
                            ' Only the seed of IDENTITY(seed, increment) is kept and the increment
                            ' is ignored, while SQL Server steps each new identity value by the
                            ' increment, for example by 5 for IDENTITY(1,5).
                            seed = CLng(TokText(y + 2, Match(y + 1)).Split(","c)(0).Replace(" ", ""))
                            y = Match(y + 1)
                        End If
                    ElseIf T(y).IsWord("NOT") AndAlso y + 1 < b AndAlso T(y + 1).IsWord("NULL") Then
                        cd.Nullable = False : y += 1
                    ElseIf T(y).IsWord("NULL") Then
                        cd.Nullable = True
                    ElseIf T(y).IsWord("CONSTRAINT") Then
                        y += 1
                    ElseIf T(y).IsWord("DEFAULT") Then
                        Dim e = If(T(y + 1).IsSym("("), Match(y + 1) + 1, If(T(y + 1).IsSym("-"), y + 3, y + 2))
                        def = "(" & Level(y + 1, e).Text & ")"
                        y = e - 1
                    ElseIf T(y).IsWord("PRIMARY") Then
                        isPk = True
                    ElseIf T(y).IsWord("UNIQUE") Then
                        isUq = True
                    ElseIf T(y).IsSym("(") Then
                        y = Match(y)
                    End If
                    y += 1
                End While
                cols.Add(cd) : defs.Add(def) : colPk.Add(isPk) : colUq.Add(isUq)
            End If
        Next
        Dim ident = cols.FirstOrDefault(Function(c) c.Identity)
        Dim lines As New List(Of String)
        For k = 0 To cols.Count - 1
            Dim c = cols(k)
            If colPk(k) OrElse pk.Contains(c.Name, StringComparer.OrdinalIgnoreCase) Then c.Key = True : c.Nullable = False
            If c.Identity Then
                lines.Add("[" & c.Name & "] INTEGER PRIMARY KEY AUTOINCREMENT")
                Continue For
            End If
            lines.Add("[" & c.Name & "] " & c.Type.SqliteDecl() & If(c.Type.IsText OrElse c.Type.Name = "uniqueidentifier", " COLLATE TSQLCI", "") &
                      If(c.Nullable, "", " NOT NULL") & If(defs(k) Is Nothing, "", " DEFAULT " & defs(k)) &
                      If(colPk(k), If(ident Is Nothing, " PRIMARY KEY", " UNIQUE"), If(colUq(k), " UNIQUE", "")))
        Next
        If pk.Count > 0 AndAlso Not (ident IsNot Nothing AndAlso pk.Count = 1 AndAlso pk(0).Equals(ident.Name, StringComparison.OrdinalIgnoreCase)) Then
            lines.Add(If(ident Is Nothing, "PRIMARY KEY (", "UNIQUE (") & String.Join(", ", pk.Select(Function(c) "[" & c & "]")) & ")")
        End If
        lines.AddRange(extra)
        Dim sql = "CREATE TABLE [" & table & "] (" & String.Join(", ", lines) & ")"
        ' dates are kept as 'yyyy-MM-dd HH:mm:ss.fff' text whatever form they were written in
        Dim dates = cols.Where(Function(c) {"datetime", "smalldatetime", "date"}.Contains(c.Type.Name)).ToList()
        If dates.Count > 0 Then
            Dim upd = "BEGIN UPDATE [" & table & "] SET " & String.Join(", ", dates.Select(Function(c) "[" & c.Name & "] = _conv('" & c.Type.Name & "', [" & c.Name & "])")) & " WHERE rowid = NEW.rowid; END"
            sql &= "; CREATE TRIGGER [" & table & "_dates_i] AFTER INSERT ON [" & table & "] " & upd &
                   "; CREATE TRIGGER [" & table & "_dates_u] AFTER UPDATE OF " & String.Join(", ", dates.Select(Function(c) "[" & c.Name & "]")) & " ON [" & table & "] " & upd
        End If
        Return sql
    End Function

    Private Function ParenNames(x As Integer, b As Integer) As List(Of String)
        Dim j = T.FindIndex(x, Function(t) t.IsSym("("))
        Return T.Skip(j + 1).Take(Match(j) - j - 1).Where(Function(t) (t.Kind = TK.Name OrElse t.Kind = TK.Word) AndAlso Not t.IsWord("ASC") AndAlso Not t.IsWord("DESC")).Select(Function(t) t.Text).ToList()
    End Function

    ''' <summary>CREATE [UNIQUE] [CLUSTERED|NONCLUSTERED] INDEX name ON table (columns) ...</summary>
    Public Function CreateIndex(toks As List(Of Token)) As String
        T = toks
        Dim iIdx = T.FindIndex(Function(x) x.IsWord("INDEX")), iOn = T.FindIndex(Function(x) x.IsWord("ON"))
        Dim j = T.FindIndex(iOn, Function(x) x.IsSym("("))
        ' The index is named from the table name joined to the given name and created with IF NOT
        ' EXISTS, so repeating the statement succeeds silently, while SQL Server raises an error
        ' for an existing index name. CLUSTERED and NONCLUSTERED are ignored, and anything after
        ' the column list, such as INCLUDE or WHERE, is dropped.
        Return "CREATE " & If(T.Take(iIdx).Any(Function(x) x.IsWord("UNIQUE")), "UNIQUE ", "") & "INDEX IF NOT EXISTS [" & T(j - 1).Text & "_" & T(iIdx + 1).Text &
               "] ON " & Level(iOn + 1, j).Text & " (" & Level(j + 1, Match(j)).Text & ")"
    End Function
End Class

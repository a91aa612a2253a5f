' Stand-in for SQL Server, written for this project: runs T-SQL batches and stored procedures.
' Control flow (DECLARE, SET, IF/ELSE, WHILE, BEGIN/END, RETURN, EXEC) runs here; each query,
' expression and DML statement is translated and run by SQLite with the variables bound as
' parameters. Result sets go to the TDS writer typed with the declared SQL Server types.
Imports Mono.Data.Sqlite

Public Enum Signal
    Normal
    BreakLoop
    ContinueLoop
    ReturnNow
End Enum

Public Class Var
    Public Type As SqlType
    Public Value As Object = DBNull.Value
End Class

Public Class Scope
    Public ReadOnly Vars As New Dictionary(Of String, Var)(StringComparer.OrdinalIgnoreCase)
    Public ReturnStatus As Integer
End Class

Public Class Stmt
    Public Kind As String
    Public Toks As List(Of Token)             ' the statement; for IF/WHILE the condition
    Public Body As Stmt, ElseBody As Stmt
    Public Children As List(Of Stmt)          ' BEGIN ... END
End Class

Public Class ProcParam
    Public Name As String                     ' without @
    Public Type As SqlType
    Public DefaultToks As List(Of Token)
    Public IsOutput As Boolean
End Class

Public Class ProcArg
    Public Name As String                     ' without @, Nothing when positional
    Public Value As Object = DBNull.Value
    Public VarName As String                  ' caller's variable, for OUTPUT
    Public IsOutput As Boolean, IsDefault As Boolean
    Public Param As ProcParam                 ' the parameter it was bound to
End Class

Public Class ProcDef
    Public Name As String
    Public Params As New List(Of ProcParam)
    Public Body As List(Of Stmt)

    ''' <summary>CREATE|ALTER PROC[EDURE] name [(] @p type [= default] [OUTPUT], ... [)] AS body</summary>
    Public Shared Function Parse(text As String) As ProcDef
        Dim toks = Tokenize(text), p As New ProcDef
        Dim j = toks.FindIndex(Function(t) t.IsWord("PROC") OrElse t.IsWord("PROCEDURE")) + 1
        While j + 1 < toks.Count AndAlso toks(j + 1).IsSym(".")
            j += 2
        End While
        p.Name = toks(j).Text
        j += 1
        Dim asAt = j, depth = 0
        While asAt < toks.Count
            If toks(asAt).IsSym("(") Then depth += 1
            If toks(asAt).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso toks(asAt).IsWord("AS") AndAlso toks(asAt - 1).Kind <> TK.Var Then Exit While
            asAt += 1
        End While
        p.Params = Parser.ParseParams(toks.GetRange(j, asAt - j))
        p.Body = Parser.ParseBatch(toks.GetRange(asAt + 1, toks.Count - asAt - 1))
        Return p
    End Function
End Class

''' <summary>Splits T-SQL into statements (no semicolons needed).</summary>
Public Module Parser
    Private ReadOnly StmtWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "IF", "ELSE", "WHILE", "BEGIN", "END", "RETURN", "EXEC", "EXECUTE",
        "PRINT", "USE", "CREATE", "ALTER", "DROP", "TRUNCATE", "COMMIT", "ROLLBACK", "BREAK", "CONTINUE", "RAISERROR", "GO", "GRANT"}

    Public Function IsStmtWord(w As String) As Boolean
        Return StmtWords.Contains(w)
    End Function

    Public Function MatchIdx(toks As List(Of Token), i As Integer) As Integer
        Dim depth = 0
        For k = i To toks.Count - 1
            If toks(k).IsSym("(") Then depth += 1
            If toks(k).IsSym(")") Then depth -= 1
            If depth = 0 Then Return k
        Next
        Throw New TSqlError("Incorrect syntax: missing ')'.", 102)
    End Function

    Public Function IndexAt0(toks As List(Of Token), start As Integer, word As String) As Integer
        Dim depth = 0
        For k = start To toks.Count - 1
            If toks(k).IsSym("(") Then depth += 1
            If toks(k).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso toks(k).IsWord(word) Then Return k
        Next
        Return -1
    End Function

    ''' <summary>The tokens a..b split at commas outside parentheses.</summary>
    Public Function SplitTop(toks As List(Of Token), a As Integer, b As Integer) As List(Of List(Of Token))
        Dim l As New List(Of List(Of Token)), cur As New List(Of Token), depth = 0
        For k = a To b - 1
            If toks(k).IsSym("(") Then depth += 1
            If toks(k).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso toks(k).IsSym(",") Then
                l.Add(cur) : cur = New List(Of Token)
            Else
                cur.Add(toks(k))
            End If
        Next
        If cur.Count > 0 OrElse l.Count > 0 Then l.Add(cur)
        Return l
    End Function

    Public Function ParseBatch(toks As List(Of Token)) As List(Of Stmt)
        Dim l As New List(Of Stmt), i = 0
        While i < toks.Count
            Dim s = ParseOne(toks, i)
            If s IsNot Nothing Then l.Add(s)
        End While
        Return l
    End Function

    Private Function SkipSemis(toks As List(Of Token), i As Integer) As Integer
        While i < toks.Count AndAlso toks(i).IsSym(";")
            i += 1
        End While
        Return i
    End Function

    Private Function IsLabel(t As Token) As Boolean
        Return t.Kind = TK.Name OrElse t.Kind = TK.Var OrElse (t.Kind = TK.Word AndAlso Not IsStmtWord(t.Text))
    End Function

    Private Function ParseOne(toks As List(Of Token), ByRef i As Integer) As Stmt
        i = SkipSemis(toks, i)
        If i >= toks.Count Then Return Nothing
        Dim u = If(toks(i).Kind = TK.Word, toks(i).Text.ToUpperInvariant(), "?")
        Dim s As New Stmt With {.Kind = u}
        Dim nxt = If(i + 1 < toks.Count, toks(i + 1), New Token(TK.Sym, ""))
        Select Case u
            Case "BEGIN"
                If nxt.IsWord("TRAN") OrElse nxt.IsWord("TRANSACTION") Then
                    s.Kind = "BEGINTRAN" : i += 2
                    If i < toks.Count AndAlso IsLabel(toks(i)) Then i += 1
                    Return s
                End If
                s.Kind = "BLOCK" : s.Children = New List(Of Stmt) : i += 1
                Do
                    i = SkipSemis(toks, i)
                    If i >= toks.Count Then Throw New TSqlError("Incorrect syntax: BEGIN without END.", 102)
                    If toks(i).IsWord("END") Then Exit Do
                    s.Children.Add(ParseOne(toks, i))
                Loop
                i += 1
                Return s
            Case "IF", "WHILE"
                Dim e = FindEnd(toks, i + 1, "COND")
                s.Toks = toks.GetRange(i + 1, e - i - 1) : i = e
                s.Body = ParseOne(toks, i)
                Dim k = SkipSemis(toks, i)
                If u = "IF" AndAlso k < toks.Count AndAlso toks(k).IsWord("ELSE") Then
                    i = k + 1
                    s.ElseBody = ParseOne(toks, i)
                End If
                Return s
            Case "COMMIT", "ROLLBACK"
                i += 1
                If i < toks.Count AndAlso (toks(i).IsWord("TRAN") OrElse toks(i).IsWord("TRANSACTION") OrElse toks(i).IsWord("WORK")) Then i += 1
                If i < toks.Count AndAlso IsLabel(toks(i)) Then i += 1
                Return s
            Case "CREATE", "ALTER"
                Dim k = i + 1
                If k < toks.Count AndAlso toks(k).IsWord("OR") Then k += 2
                If k < toks.Count AndAlso {"PROC", "PROCEDURE", "VIEW", "FUNCTION", "TRIGGER"}.Any(Function(w) toks(k).IsWord(w)) Then
                    s.Toks = toks.GetRange(i, toks.Count - i) : i = toks.Count
                    Return s
                End If
        End Select
        Dim en = FindEnd(toks, i + 1, u)
        s.Toks = toks.GetRange(i, en - i)
        i = en
        Return s
    End Function

    ''' <summary>Index of the token that starts the next statement.</summary>
    Public Function FindEnd(toks As List(Of Token), start As Integer, kind As String) As Integer
        Dim depth = 0, cases = 0, sawSelect = False, sawValues = False, sawSet = False
        For j = start To toks.Count - 1
            Dim t = toks(j)
            If t.IsSym("(") Then depth += 1
            If t.IsSym(")") Then depth -= 1
            If depth > 0 OrElse t.Kind = TK.Sym AndAlso t.Text <> ";" Then Continue For
            If t.IsSym(";") Then Return j
            If t.Kind <> TK.Word Then Continue For
            Dim u = t.Text.ToUpperInvariant()
            If u = "VALUES" OrElse u = "DEFAULT" Then sawValues = True
            If u = "CASE" Then cases += 1
            If u = "END" AndAlso cases > 0 Then
                cases -= 1
                Continue For
            End If
            If cases > 0 OrElse Not StmtWords.Contains(u) Then Continue For
            Dim prev = If(j > 0, toks(j - 1).Text.ToUpperInvariant(), "")
            Select Case u
                Case "SELECT"
                    If {"UNION", "ALL", "EXCEPT", "INTERSECT"}.Contains(prev) Then Continue For
                    If kind = "INSERT" AndAlso Not sawSelect AndAlso Not sawValues Then
                        sawSelect = True
                        Continue For
                    End If
                Case "SET"
                    If kind = "UPDATE" AndAlso Not sawSet Then
                        sawSet = True
                        Continue For
                    End If
                    If prev = "DELETE" OrElse prev = "UPDATE" Then Continue For
                Case "DELETE", "UPDATE"
                    If prev = "ON" Then Continue For
            End Select
            Return j
        Next
        Return toks.Count
    End Function

    ''' <summary>Parameter declarations of a procedure or of sp_executesql.</summary>
    Public Function ParseParams(toks As List(Of Token)) As List(Of ProcParam)
        Dim l As New List(Of ProcParam)
        If toks.Count >= 2 AndAlso toks(0).IsSym("(") AndAlso MatchIdx(toks, 0) = toks.Count - 1 Then toks = toks.GetRange(1, toks.Count - 2)
        Dim isOut = Function(t As Token) t.IsWord("OUTPUT") OrElse t.IsWord("OUT") OrElse t.IsWord("READONLY")
        For Each part In SplitTop(toks, 0, toks.Count)
            If part.Count = 0 OrElse part(0).Kind <> TK.Var Then Continue For
            Dim pp As New ProcParam With {.Name = part(0).Text.Substring(1)}
            Dim k = If(part.Count > 1 AndAlso part(1).IsWord("AS"), 2, 1), e = k
            While e < part.Count AndAlso Not part(e).IsSym("=") AndAlso Not isOut(part(e))
                e += 1
            End While
            pp.Type = SqlType.Parse(String.Join(" ", part.Skip(k).Take(e - k).Select(Function(x) x.Text)))
            If e < part.Count AndAlso part(e).IsSym("=") Then
                Dim f = e + 1
                While f < part.Count AndAlso Not isOut(part(f))
                    f += 1
                End While
                pp.DefaultToks = part.GetRange(e + 1, f - e - 1)
                e = f
            End If
            pp.IsOutput = part.Skip(e).Any(Function(x) x.IsWord("OUTPUT") OrElse x.IsWord("OUT"))
            l.Add(pp)
        Next
        Return l
    End Function
End Module

''' <summary>A client connection's SQL session: current database, options, transaction, and the statements' execution.</summary>
Public Class Engine
    Public Conn As SqliteConnection
    Public Db As String, LoginDb As String
    Public Dbs As List(Of String)                 ' the current database first, then the attached ones
    Public NoCount, FmtOnly, NoBrowse As Boolean
    Public TranCount As Integer
    Public W As New TdsWriter()
    Public InRpc As Boolean
    Private ProcDepth As Integer
    Private RowCount As Long

    Public Sub New(db As String, Optional create As Boolean = False)
        If create Then OpenDb(db) Else Use(db)
        LoginDb = Me.Db
    End Sub

    Public Sub Use(name As String)
        Dim found = Server.FindDb(name)
        Close()
        OpenDb(found)
    End Sub

    Private Sub OpenDb(name As String)
        Conn = Server.Open(name)
        Db = name
        Dbs = {name}.Concat(Server.DbNames().Where(Function(n) Not n.Equals(name, StringComparison.OrdinalIgnoreCase))).ToList()
    End Sub

    Public Sub Close()
        If Conn IsNot Nothing Then Conn.Close()
        Conn = Nothing
        TranCount = 0
    End Sub

    Public Shared Function Message(ex As Exception) As String
        If TypeOf ex Is TSqlError Then Return ex.Message
        ' Errors raised by SQLite reach the client in SQLite's own wording (the last line of its
        ' message), not in SQL Server's message text. In Number, only the few message fragments
        ' listed get a SQL Server error number; every other failure gets 50000.
        If TypeOf ex Is SqliteException Then Return ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Last()
        Return ex.GetType().Name & ": " & ex.Message
    End Function

    Public Shared Function Number(ex As Exception) As Integer
        If TypeOf ex Is TSqlError Then Return CType(ex, TSqlError).Number
        Dim m = ex.Message
        If m.Contains("UNIQUE constraint") Then Return 2627
        If m.Contains("NOT NULL constraint") Then Return 515
        If m.Contains("no such table") Then Return 208
        If m.Contains("no such column") Then Return 207
        If m.Contains("syntax error") Then Return 102
        Return 50000
    End Function

    ''' <summary>A column of the current or an attached database: of the named table, else of the tables in the statement, else of any table.</summary>
    Public Function FindColumn(table As String, col As String, candidates As IEnumerable(Of String)) As ColumnDef
        Dim inTable = Function(d As String, t As String) As ColumnDef
                          Dim l = Server.Columns(d, t)
                          Return If(l Is Nothing, Nothing, l.FirstOrDefault(Function(c) c.Name.Equals(col, StringComparison.OrdinalIgnoreCase)))
                      End Function
        For Each d In Dbs
            If table IsNot Nothing AndAlso Server.Columns(d, table) IsNot Nothing Then Return inTable(d, table)
        Next
        For Each t In candidates
            For Each d In Dbs
                Dim c = inTable(d, t)
                If c IsNot Nothing Then Return c
            Next
        Next
        For Each d In Dbs
            Dim c = Server.AllColumns(d).FirstOrDefault(Function(x) x.Name.Equals(col, StringComparison.OrdinalIgnoreCase))
            If c IsNot Nothing Then Return c
        Next
        Return Nothing
    End Function

    ' ---------- running statements ----------
    Public Sub RunBatch(sql As String, sc As Scope)
        RunList(Parser.ParseBatch(Tokenize(sql)), sc)
    End Sub

    Private Function RunList(list As List(Of Stmt), sc As Scope) As Signal
        For Each s In list
            Dim sig = Run(s, sc)
            If sig <> Signal.Normal Then Return sig
        Next
        Return Signal.Normal
    End Function

    Private ReadOnly Property DoneToken As Byte
        Get
            Return If(InRpc OrElse ProcDepth > 0, CByte(&HFF), CByte(&HFD))
        End Get
    End Property

    Private Function Run(s As Stmt, sc As Scope) As Signal
        Dim t = s.Toks
        Select Case s.Kind
            Case "BLOCK" : Return RunList(s.Children, sc)
            Case "IF"
                If Truth(t, sc) Then Return Run(s.Body, sc)
                If s.ElseBody IsNot Nothing Then Return Run(s.ElseBody, sc)
            Case "WHILE"
                While Truth(t, sc)
                    Dim sig = Run(s.Body, sc)
                    If sig = Signal.BreakLoop Then Exit While
                    If sig = Signal.ReturnNow Then Return sig
                End While
            Case "BREAK" : Return Signal.BreakLoop
            Case "CONTINUE" : Return Signal.ContinueLoop
            Case "RETURN"
                If t.Count > 1 Then sc.ReturnStatus = CInt(ToLong(Eval(t.GetRange(1, t.Count - 1), sc)))
                Return Signal.ReturnNow
            Case "DECLARE" : DeclareVars(t, sc)
            Case "SET" : SetStmt(t, sc)
            Case "SELECT" : SelectStmt(t, sc)
            Case "INSERT", "UPDATE", "DELETE" : Dml(t, sc)
            Case "EXEC", "EXECUTE" : ExecStmt(t, sc)
            Case "USE"
                Dim old = Db
                Use(t(1).Text)
                W.EnvChange(1, Db, old)
            Case "BEGINTRAN" : BeginTran()
            Case "COMMIT" : EndTran(True, False)
            Case "ROLLBACK" : EndTran(False, False)
            Case "CREATE", "ALTER", "DROP", "TRUNCATE" : Ddl(t, sc)
            Case "RAISERROR"
                Dim args = SplitTop(t, 2, MatchIdx(t, 1))
                ' The message is not formatted with the substitution arguments, and the state is
                ' ignored. A severity below 11 sends nothing to the client, whereas SQL Server
                ' returns low severities as informational messages.
                If args.Count < 2 OrElse ToLong(Eval(args(1), sc)) >= 11 Then Throw New TSqlError(ToStr(Eval(args(0), sc)))
            ' These statements are accepted and do nothing. PRINT sends no message to the client
            ' and GRANT changes no permission, unlike SQL Server.
            Case "PRINT", "GO", "GRANT"
            Case Else
                Throw New TSqlError("Incorrect syntax near '" & t(0).Text & "'.", 102)
        End Select
        Return Signal.Normal
    End Function

    ''' <summary>Runs one translated statement and hands its open reader to body.</summary>
    Private Sub Query(toks As List(Of Token), sc As Scope, body As Action(Of SqliteDataReader, Translator))
        Dim tr As New Translator(Me, sc)
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = tr.Translate(toks)
            For Each v In tr.Vars
                Dim val = If(v = "__rowcount", CObj(RowCount), If(v = "__trancount", CObj(CLng(TranCount)), sc.Vars(v).Value))
                cmd.Parameters.Add(New SqliteParameter("@" & v, val))
            Next
            Using r = cmd.ExecuteReader()
                body(r, tr)
            End Using
        End Using
    End Sub

    Private Shared Function Cell(r As SqliteDataReader, i As Integer) As Object
        Try
            Return r.GetValue(i)
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Return r.GetString(i)
        End Try
    End Function

    Public Function Eval(toks As List(Of Token), sc As Scope) As Object
        Dim res As Object = DBNull.Value
        Query(Tokenize("SELECT").Concat(toks).ToList(), sc, Sub(r, tr)
                                                             If r.Read() Then res = Cell(r, 0)
                                                         End Sub)
        Return res
    End Function

    Private Function Truth(cond As List(Of Token), sc As Scope) As Boolean
        Return ToLong(Eval(Tokenize("CASE WHEN").Concat(cond).Concat(Tokenize("THEN 1 ELSE 0 END")).ToList(), sc)) = 1
    End Function

    Private Function GetVar(sc As Scope, name As String) As Var
        Dim v As Var = Nothing
        If Not sc.Vars.TryGetValue(name, v) Then Throw New TSqlError("Must declare the scalar variable ""@" & name & """.", 137)
        Return v
    End Function

    Private Sub DeclareVars(t As List(Of Token), sc As Scope)
        For Each part In SplitTop(t, 1, t.Count)
            Dim k = If(part(1).IsWord("AS"), 2, 1)
            If part(k).IsWord("TABLE") OrElse part(k).IsWord("CURSOR") Then Throw New TSqlError("DECLARE ... " & part(k).Text & " is not supported by this SQL Server stand-in.")
            Dim eq = part.FindIndex(Function(x) x.IsSym("="))
            Dim v As New Var With {.Type = SqlType.Parse(String.Join(" ", part.Skip(k).Take(If(eq < 0, part.Count, eq) - k).Select(Function(x) x.Text)))}
            If eq > 0 Then v.Value = Coerce(Eval(part.GetRange(eq + 1, part.Count - eq - 1), sc), v.Type)
            sc.Vars(part(0).Text.Substring(1)) = v
        Next
    End Sub

    Private Sub SetStmt(t As List(Of Token), sc As Scope)
        If t(1).Kind = TK.Var Then
            Dim v = GetVar(sc, t(1).Text.Substring(1))
            Dim expr = t.GetRange(3, t.Count - 3)
            If t(2).Text = "+=" OrElse t(2).Text = "-=" Then
                expr = {t(1), New Token(TK.Sym, t(2).Text.Substring(0, 1)), New Token(TK.Sym, "(")}.Concat(expr).Concat({New Token(TK.Sym, ")")}).ToList()
            End If
            v.Value = Coerce(Eval(expr, sc), v.Type)
            Return
        End If
        ' An option counts as on only when the statement's last token is ON; any other ending
        ' turns it off. Only NOCOUNT, FMTONLY and NO_BROWSETABLE are kept. Any other SET option is
        ' accepted and ignored, while SQL Server applies it.
        Dim onOff = t.Last().IsWord("ON")
        Select Case t(1).Text.ToUpperInvariant()
            Case "NOCOUNT" : NoCount = onOff
            Case "FMTONLY" : FmtOnly = onOff
            Case "NO_BROWSETABLE" : NoBrowse = onOff
        End Select
    End Sub

    Private Sub SelectStmt(t As List(Of Token), sc As Scope)
        Dim k = 1
        If t.Count > 2 AndAlso t(1).IsWord("TOP") Then k = If(t(2).IsSym("("), MatchIdx(t, 2) + 1, 3)
        If k + 1 < t.Count AndAlso t(k).Kind = TK.Var AndAlso Not t(k).Text.StartsWith("@@") AndAlso t(k + 1).IsSym("=") Then
            ' SELECT @v = expr, ... [FROM ...]: the last row's values go to the variables
            Dim iFrom = IndexAt0(t, k, "FROM")
            If iFrom < 0 Then iFrom = t.Count
            Dim names As New List(Of String), q = t.Take(k).ToList()
            For Each part In SplitTop(t, k, iFrom)
                names.Add(part(0).Text.Substring(1))
                If names.Count > 1 Then q.Add(New Token(TK.Sym, ","))
                q.AddRange(part.Skip(2))
            Next
            q.AddRange(t.Skip(iFrom))
            Dim last As Object() = Nothing, n = 0
            Query(q, sc, Sub(r, tr)
                             While r.Read()
                                 last = Enumerable.Range(0, r.FieldCount).Select(Function(i) Cell(r, i)).ToArray()
                                 n += 1
                             End While
                         End Sub)
            If last IsNot Nothing Then
                For i = 0 To names.Count - 1
                    Dim v = GetVar(sc, names(i))
                    v.Value = Coerce(last(i), v.Type)
                Next
            End If
            RowCount = n
            Return
        End If
        Query(t, sc, AddressOf Emit)
    End Sub

    Private Sub Emit(r As SqliteDataReader, tr As Translator)
        Dim cols = Describe(r, tr), rows As New List(Of Object())
        While r.Read()
            rows.Add(Enumerable.Range(0, r.FieldCount).Select(Function(i) Cell(r, i)).ToArray())
        End While
        FinishTypes(cols, rows)
        RowCount = rows.Count
        If FmtOnly Then rows.Clear()
        W.Result(cols, rows, NoBrowse)
        W.Done(DoneToken, &H1 Or If(NoCount, 0, &H10), &HC1, rows.Count)
    End Sub

    ''' <summary>Result columns: declared types of base columns from the catalog, else the translator's type of the select item.</summary>
    Private Function Describe(r As SqliteDataReader, tr As Translator) As List(Of OutCol)
        Dim st = r.GetSchemaTable(), cols As New List(Of OutCol), items = tr.Items
        Dim byPos = items IsNot Nothing AndAlso items.Count = r.FieldCount AndAlso Not items.Any(Function(x) x.Star)
        For i = 0 To r.FieldCount - 1
            Dim c As New OutCol With {.Name = r.GetName(i), .Nullable = True}
            Dim bt = TryCast(st.Rows(i)("BaseTableName"), String), bc = TryCast(st.Rows(i)("BaseColumnName"), String)
            Dim cat = TryCast(st.Rows(i)("BaseCatalogName"), String)
            If Not String.IsNullOrEmpty(bt) Then
                Dim l = Server.Columns(If(String.IsNullOrEmpty(cat) OrElse cat = "main", Db, cat), bt)
                Dim cd = If(l Is Nothing, Nothing, l.FirstOrDefault(Function(x) x.Name.Equals(bc, StringComparison.OrdinalIgnoreCase)))
                If cd IsNot Nothing Then
                    c.Type = cd.Type : c.Nullable = cd.Nullable : c.Identity = cd.Identity : c.Key = cd.Key
                    c.BaseTable = bt : c.BaseColumn = cd.Name
                End If
            End If
            Dim si = If(byPos, items(i), If(items Is Nothing, Nothing, items.FirstOrDefault(Function(x) x.Name IsNot Nothing AndAlso x.Name.Equals(c.Name, StringComparison.OrdinalIgnoreCase))))
            If c.Type Is Nothing AndAlso si IsNot Nothing Then c.Type = si.Type
            If byPos AndAlso si.Name Is Nothing AndAlso c.BaseTable Is Nothing Then c.Name = ""
            cols.Add(c)
        Next
        Return cols
    End Function

    Private Shared Sub FinishTypes(cols As List(Of OutCol), rows As List(Of Object()))
        For i = 0 To cols.Count - 1
            Dim c = cols(i)
            If c.Type IsNot Nothing Then
                Try
                    For Each row In rows
                        row(i) = ToWire(row(i), c.Type)
                    Next
                Catch ex As Exception When TypeOf ex Is TSqlError OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                    c.Type = Nothing
                End Try
            End If
            ' For a column whose type is still unknown, the type comes from the values returned,
            ' not from the expression as in SQL Server. For example, 5 and 3000000000 give bigint,
            ' while 2 and 2.5 give float. No rows, or only nulls, give int. A declared type that
            ' fails to convert any row is dropped, and the column is then inferred the same way.
            If c.Type Is Nothing Then
                Dim vals = rows.Select(Function(row) row(i)).Where(Function(v) Not IsNull(v)).ToList()
                Dim isInt = Function(v As Object) TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte
                If vals.Count = 0 Then
                    c.Type = SqlType.Parse("int")
                ElseIf vals.All(isInt) Then
                    c.Type = SqlType.Parse(If(vals.All(Function(v) Math.Abs(Convert.ToInt64(v)) <= Integer.MaxValue), "int", "bigint"))
                ElseIf vals.All(Function(v) isInt(v) OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal) Then
                    c.Type = SqlType.Parse("float")
                ElseIf vals.All(Function(v) TypeOf v Is Boolean) Then
                    c.Type = SqlType.Parse("bit")
                ElseIf vals.All(Function(v) TypeOf v Is DateTime) Then
                    c.Type = SqlType.Parse("datetime")
                ElseIf vals.All(Function(v) TypeOf v Is Guid) Then
                    c.Type = SqlType.Parse("uniqueidentifier")
                ElseIf vals.All(Function(v) TypeOf v Is Byte()) Then
                    c.Type = SqlType.Parse("varbinary(max)")
                Else
                    c.Type = SqlType.Parse("nvarchar(4000)")
                End If
                For Each row In rows
                    row(i) = ToWire(row(i), c.Type)
                Next
            End If
            If rows.Any(Function(row) IsNull(row(i))) Then c.Nullable = True
            If c.Type.IsText AndAlso c.Type.Length >= 0 AndAlso rows.Any(Function(row) TypeOf row(i) Is String AndAlso CStr(row(i)).Length > 4000) Then
                c.Type = SqlType.Parse(c.Type.Name & "(max)")
            End If
        Next
    End Sub

    Private Sub Dml(t As List(Of Token), sc As Scope)
        If FmtOnly Then Return
        Dim n = 0
        Query(t, sc, Sub(r, tr) n = r.RecordsAffected)
        RowCount = n
        W.Done(DoneToken, &H1 Or If(NoCount, 0, &H10), 0, n)
    End Sub

    ' ---------- EXEC and procedures ----------
    Private Sub ExecStmt(t As List(Of Token), sc As Scope)
        Dim i = 1
        If t(i).IsSym("(") Then
            RunList(Parser.ParseBatch(Tokenize(ToStr(Eval(t.GetRange(2, MatchIdx(t, 1) - 2), sc)))), New Scope())
            Return
        End If
        Dim retVar As String = Nothing
        If t(i).Kind = TK.Var AndAlso t(i + 1).IsSym("=") Then
            retVar = t(i).Text.Substring(1)
            i += 2
        End If
        Dim parts As New List(Of String) From {t(i).Text}
        While i + 2 < t.Count AndAlso t(i + 1).IsSym(".")
            i += 2
            parts.Add(t(i).Text)
        End While
        Dim args As New List(Of ProcArg)
        For Each part In SplitTop(t, i + 1, t.Count)
            Dim a As New ProcArg, k = 0, e = part.Count
            If part.Count > 1 AndAlso part(0).Kind = TK.Var AndAlso part(1).IsSym("=") Then
                a.Name = part(0).Text.Substring(1) : k = 2
            End If
            If part.Last().IsWord("OUTPUT") OrElse part.Last().IsWord("OUT") Then
                a.IsOutput = True : e -= 1
            End If
            Dim vt = part.GetRange(k, e - k)
            If vt.Count = 1 AndAlso vt(0).Kind = TK.Var AndAlso Not vt(0).Text.StartsWith("@@") Then
                a.VarName = vt(0).Text.Substring(1)
                a.Value = GetVar(sc, a.VarName).Value
            ElseIf vt.Count = 1 AndAlso vt(0).IsWord("DEFAULT") Then
                a.IsDefault = True
            Else
                a.Value = Eval(vt, sc)
            End If
            args.Add(a)
        Next
        Dim res As Scope
        If parts.Last().Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim p As New ProcDef With {.Name = "sp_executesql", .Body = Parser.ParseBatch(Tokenize(ToStr(args(0).Value)))}
            If args.Count > 1 Then p.Params = Parser.ParseParams(Tokenize(ToStr(args(1).Value)))
            res = Invoke(p, args.Skip(2).ToList())
        Else
            ' Only a name with three or more parts passes its first part on as the database. The
            ' schema part is ignored, and the procedure is looked up by the last part alone.
            res = CallProc(If(parts.Count >= 3, parts(0), Nothing), parts.Last(), args)
        End If
        For Each a In args
            ' An OUTPUT argument whose parameter is not declared OUTPUT is simply not copied back.
            ' SQL Server rejects such a call with an error.
            If a.IsOutput AndAlso a.VarName IsNot Nothing AndAlso a.Param IsNot Nothing AndAlso a.Param.IsOutput Then
                Dim v = GetVar(sc, a.VarName)
                v.Value = Coerce(res.Vars(a.Param.Name).Value, v.Type)
            End If
        Next
        If retVar IsNot Nothing Then GetVar(sc, retVar).Value = CLng(res.ReturnStatus)
    End Sub

    Public Function CallProc(dbName As String, name As String, args As List(Of ProcArg)) As Scope
        ' A database name that is not among Dbs silently falls back to the current database. SQL
        ' Server raises an error for an unknown database instead.
        Dim d = If(dbName Is Nothing, Db, If(Dbs.FirstOrDefault(Function(x) x.Equals(dbName, StringComparison.OrdinalIgnoreCase)), Db))
        Dim p = Server.GetProc(Conn, If(d = Db, "main", d), d, name)
        If p Is Nothing Then Throw New TSqlError("Could not find stored procedure '" & name & "'.", 2812)
        Return Invoke(p, args)
    End Function

    Private Function Invoke(p As ProcDef, args As List(Of ProcArg)) As Scope
        Dim sc As New Scope
        For Each a In args.Where(Function(x) x.Name IsNot Nothing)
            If Not p.Params.Any(Function(pp) pp.Name.Equals(a.Name, StringComparison.OrdinalIgnoreCase)) Then
                Throw New TSqlError("@" & a.Name & " is not a parameter for procedure " & p.Name & ".", 8145)
            End If
        Next
        ' Positional arguments beyond the declared parameters are ignored. SQL Server rejects a
        ' call that passes too many arguments.
        For k = 0 To p.Params.Count - 1
            Dim pp = p.Params(k)
            Dim a = args.FirstOrDefault(Function(x) x.Name IsNot Nothing AndAlso x.Name.Equals(pp.Name, StringComparison.OrdinalIgnoreCase))
            If a Is Nothing AndAlso k < args.Count AndAlso args(k).Name Is Nothing Then a = args(k)
            If a IsNot Nothing Then a.Param = pp
            Dim v As Object
            If a IsNot Nothing AndAlso Not a.IsDefault Then
                v = a.Value
            ElseIf pp.DefaultToks IsNot Nothing Then
                v = Eval(pp.DefaultToks, New Scope())
            Else
                Throw New TSqlError("Procedure or function '" & p.Name & "' expects parameter '@" & pp.Name & "', which was not supplied.", 201)
            End If
            sc.Vars(pp.Name) = New Var With {.Type = pp.Type, .Value = Coerce(v, pp.Type)}
        Next
        Dim saveNoCount = NoCount
        ProcDepth += 1
        Try
            RunList(p.Body, sc)
        Finally
            ProcDepth -= 1
            NoCount = saveNoCount
        End Try
        Return sc
    End Function

    ' ---------- transactions ----------
    Public Sub BeginTran()
        If TranCount = 0 Then Server.Exec(Conn, "BEGIN IMMEDIATE")
        TranCount += 1
    End Sub

    ''' <summary>COMMIT/ROLLBACK; whole = True for the transaction manager's requests (the outermost transaction).</summary>
    Public Sub EndTran(commit As Boolean, whole As Boolean)
        If TranCount = 0 Then Throw New TSqlError("The " & If(commit, "COMMIT", "ROLLBACK") & " TRANSACTION request has no corresponding BEGIN TRANSACTION.", If(commit, 3902, 3903))
        TranCount = If(commit AndAlso Not whole, TranCount - 1, 0)
        If TranCount > 0 Then Return
        Try
            Server.Exec(Conn, If(commit, "COMMIT", "ROLLBACK"))
        Catch ex As SqliteException When Not commit
        End Try
    End Sub

    ' ---------- DDL ----------
    Private Sub Ddl(t As List(Of Token), sc As Scope)
        Dim verb = t(0).Text.ToUpperInvariant(), k = If(t(1).IsWord("OR"), 3, 1)
        Dim what = t(k).Text.ToUpperInvariant()
        If t.Take(4).Any(Function(x) x.IsWord("INDEX")) Then what = "INDEX"
        Dim iExists = If(t.Count > k + 2 AndAlso t(k + 1).IsWord("IF") AndAlso t(k + 2).IsWord("EXISTS"), k + 3, k + 1)
        Dim lastName = Function() As String
                           Dim j = iExists
                           While j + 2 < t.Count AndAlso t(j + 1).IsSym(".")
                               j += 2
                           End While
                           Return t(j).Text
                       End Function
        Select Case what
            Case "TABLE"
                Select Case verb
                    Case "CREATE"
                        Dim table As String = Nothing, cols As List(Of ColumnDef) = Nothing, seed As Long
                        Server.Exec(Conn, New Translator(Me, sc).CreateTable(t, table, cols, seed))
                        Server.SetColumns(Conn, Db, table, cols)
                        If seed <> 1 AndAlso cols.Any(Function(c) c.Identity) Then Server.Exec(Conn, "INSERT INTO sqlite_sequence(name, seq) VALUES (@a0, @a1)", table, seed - 1)
                    Case "DROP"
                        Server.Exec(Conn, "DROP TABLE " & If(iExists > k + 1, "IF EXISTS ", "") & "[" & lastName() & "]")
                        Server.SetColumns(Conn, Db, lastName(), Nothing)
                    Case "TRUNCATE"
                        Server.Exec(Conn, "DELETE FROM [" & lastName() & "]")
                        Server.Exec(Conn, "DELETE FROM sqlite_sequence WHERE name = @a0", lastName())
                    Case "ALTER"
                        AlterTable(t, sc)
                End Select
            Case "PROC", "PROCEDURE"
                If verb = "DROP" Then
                    Server.SaveProc(Conn, Db, lastName(), Nothing)
                Else
                    Dim text = Token.Join(t)
                    Server.SaveProc(Conn, Db, ProcDef.Parse(text).Name, text)
                End If
            Case "VIEW"
                Dim name = lastName()
                If verb <> "CREATE" OrElse k = 3 Then Server.Exec(Conn, "DROP VIEW IF EXISTS [" & name & "]")
                If verb = "DROP" Then Return
                Dim asAt = IndexAt0(t, k + 2, "AS")
                Server.Exec(Conn, "CREATE VIEW [" & name & "] AS " & New Translator(Me, sc).Translate(t.GetRange(asAt + 1, t.Count - asAt - 1)))
            Case "INDEX"
                ' Only CREATE INDEX runs anything here. DROP INDEX and ALTER INDEX do nothing,
                ' unlike SQL Server.
                If verb = "CREATE" Then Server.Exec(Conn, New Translator(Me, sc).CreateIndex(t))
            ' CREATE, ALTER and DROP DATABASE are accepted without creating, changing or dropping
            ' any database.
            Case "DATABASE"
            Case Else
                Throw New TSqlError(verb & " " & what & " is not supported by this SQL Server stand-in.")
        End Select
    End Sub

    ''' <summary>ALTER TABLE t ADD column definitions; other ALTER TABLE forms (constraints) are ignored.</summary>
    Private Sub AlterTable(t As List(Of Token), sc As Scope)
        Dim iAdd = IndexAt0(t, 2, "ADD")
        If iAdd < 0 OrElse {"CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK", "DEFAULT"}.Any(Function(w) t(iAdd + 1).IsWord(w)) Then Return
        Dim table = t(IndexAt0(t, 0, "TABLE") + 1).Text
        If t(IndexAt0(t, 0, "TABLE") + 2).IsSym(".") Then table = t(IndexAt0(t, 0, "TABLE") + 3).Text
        Dim all = New List(Of ColumnDef)(If(Server.Columns(Db, table), New List(Of ColumnDef)))
        For Each part In SplitTop(t, iAdd + 1, t.Count)
            Dim synth = Tokenize("CREATE TABLE [" & table & "] (").Concat(part).Concat({New Token(TK.Sym, ")")}).ToList()
            Dim tn As String = Nothing, cols As List(Of ColumnDef) = Nothing, seed As Long
            Dim sql = New Translator(Me, sc).CreateTable(synth, tn, cols, seed)
            If sql.Contains("; CREATE TRIGGER") Then sql = sql.Substring(0, sql.IndexOf("; CREATE TRIGGER"))
            Server.Exec(Conn, "ALTER TABLE [" & table & "] ADD COLUMN " & sql.Substring(sql.IndexOf("("c) + 1, sql.Length - sql.IndexOf("("c) - 2))
            all.AddRange(cols)
        Next
        Server.SetColumns(Conn, Db, table, all)
    End Sub
End Class

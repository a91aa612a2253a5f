' Stand-in for SQL Server, written for this project: a TDS 7.4 listener for the program's
' System.Data.SqlClient (Mono), handing the SQL on to SQLite (one file per database).
' Usage: mono SqlServer.exe <port> <dataFolder> <scriptFolder>
' Listens on 127.0.0.1:<port>; a database whose file <dataFolder>/<Db>.db does not exist is
' created by running <scriptFolder>/<Db>.sql (T-SQL, GO batches). Prints
' "listening on 127.0.0.1:<port>" when ready and runs until killed.
Imports System.Net
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: mono SqlServer.exe <port> <dataFolder> <scriptFolder>")
            Return 2
        End If
        Server.DataFolder = Path.GetFullPath(args(1))
        Server.ScriptFolder = Path.GetFullPath(args(2))
        Directory.CreateDirectory(Server.DataFolder)
        If Directory.Exists(Server.ScriptFolder) Then
            For Each f In Directory.GetFiles(Server.ScriptFolder, "*.sql").OrderBy(Function(x) x)
                Try
                    Server.FindDb(Path.GetFileNameWithoutExtension(f))
                Catch ex As Exception
                    Console.Error.WriteLine(Engine.Message(ex))
                End Try
            Next
        End If
        ' Accepts connections only on the loopback address, whereas SQL Server listens on the
        ' addresses it is configured for.
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & args(0))
        Console.Out.Flush()
        ' Session ids are handed out from 51 upward, one per accepted connection, and are never
        ' reused; SQL Server reuses the ids of closed sessions.
        Dim spid = 51
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim s As New Session(client, spid)
            spid += 1
            Call New Thread(AddressOf s.Run) With {.IsBackground = True}.Start()
        Loop
    End Function
End Module

''' <summary>A result column as sent in COLMETADATA.</summary>
Public Class OutCol
    Public Name As String, Type As SqlType
    Public Nullable As Boolean, Identity As Boolean, Key As Boolean
    Public BaseTable As String, BaseColumn As String
End Class

''' <summary>An RPC parameter as the client sent it.</summary>
Public Class RpcParam
    Public Name As String, IsOutput As Boolean, Type As SqlType, Value As Object
End Class

''' <summary>Builds the tokens of one server response.</summary>
Public Class TdsWriter
    Public ReadOnly Buf As New MemoryStream()
    Private ReadOnly B As New BinaryWriter(Buf)
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private Sub U8(v As Integer)
        B.Write(CByte(v))
    End Sub

    Private Sub U16(v As Integer)
        B.Write(CUShort(v))
    End Sub

    Private Sub I32(v As Integer)
        B.Write(v)
    End Sub

    Private Sub BVarChar(s As String)
        If s.Length > 255 Then s = s.Substring(0, 255)
        U8(s.Length) : B.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChange(type As Integer, newV As String, oldV As String)
        U8(&HE3) : U16(3 + 2 * (newV.Length + oldV.Length)) : U8(type) : BVarChar(newV) : BVarChar(oldV)
    End Sub

    Public Sub EnvBytes(type As Integer, newV As Byte(), oldV As Byte())
        U8(&HE3) : U16(3 + newV.Length + oldV.Length) : U8(type)
        U8(newV.Length) : B.Write(newV) : U8(oldV.Length) : B.Write(oldV)
    End Sub

    Public Sub LoginAck()
        Dim name = "Microsoft SQL Server"
        U8(&HAD) : U16(10 + 2 * name.Length) : U8(1)
        B.Write(New Byte() {&H74, 0, 0, 4}) : BVarChar(name) : B.Write(New Byte() {10, 50, 6, 64})
    End Sub

    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        U8(token) : U16(status) : U16(curCmd) : B.Write(count)
    End Sub

    Public Sub [Error](number As Integer, msg As String)
        Dim server = "SQLSTANDIN"
        U8(&HAA) : U16(14 + 2 * (msg.Length + server.Length)) : I32(number) : U8(1) : U8(16)
        U16(msg.Length) : B.Write(Encoding.Unicode.GetBytes(msg)) : BVarChar(server) : BVarChar("") : I32(1)
    End Sub

    Public Sub ReturnStatus(v As Integer)
        U8(&H79) : I32(v)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, t As SqlType, v As Object)
        U8(&HAC) : U16(ordinal) : BVarChar(name) : U8(1) : I32(0) : U16(1) : TypeInfo(t) : Value(t, ToWire(v, t))
    End Sub

    Private Shared Function IsPlp(t As SqlType) As Boolean
        Return t.Length < 0 OrElse t.Length > If(t.IsBinary, 8000, 4000)
    End Function

    Private Shared Function DecLen(p As Integer) As Integer
        Return If(p <= 9, 5, If(p <= 19, 9, If(p <= 28, 13, 17)))
    End Function

    Private Shared Function IntLen(t As SqlType) As Integer
        Return Array.IndexOf({"tinyint", "smallint", "", "int", "", "", "", "bigint"}, t.Name) + 1
    End Function

    ''' <summary>Fixed-length type of a NOT NULL column (SQL Server sends these; the client needs them), else 0.</summary>
    Private Shared Function FixedType(t As SqlType) As Integer
        Dim d As New Dictionary(Of String, Integer) From {{"tinyint", &H30}, {"smallint", &H34}, {"int", &H38}, {"bigint", &H7F}, {"bit", &H32},
            {"real", &H3B}, {"float", &H3E}, {"money", &H3C}, {"datetime", &H3D}, {"smalldatetime", &H3D}}
        Return If(d.ContainsKey(t.Name), d(t.Name), 0)
    End Function

    Public Sub TypeInfo(t As SqlType, Optional fixedLen As Boolean = False)
        If fixedLen Then U8(FixedType(t)) : Return
        Select Case t.Name
            Case "tinyint", "smallint", "int", "bigint" : U8(&H26) : U8(IntLen(t))
            Case "bit" : U8(&H68) : U8(1)
            Case "real" : U8(&H6D) : U8(4)
            Case "float" : U8(&H6D) : U8(8)
            Case "money" : U8(&H6E) : U8(8)
            Case "datetime", "smalldatetime" : U8(&H6F) : U8(8)
            Case "date" : U8(&H28)
            Case "decimal", "numeric" : U8(If(t.Name = "decimal", &H6A, &H6C)) : U8(DecLen(t.Precision)) : U8(t.Precision) : U8(t.Scale)
            Case "uniqueidentifier" : U8(&H24) : U8(16)
            Case Else
                If t.IsBinary Then
                    U8(&HA5) : U16(If(IsPlp(t), &HFFFF, t.Length))
                Else
                    U8(&HE7) : U16(If(IsPlp(t), &HFFFF, If(t.IsText, t.Length, 4000) * 2)) : B.Write(Collation)
                End If
        End Select
    End Sub

    Public Sub Value(t As SqlType, v As Object, Optional fixedLen As Boolean = False)
        Dim isNull = Values.IsNull(v)
        If fixedLen Then
            ' the same value without its length byte
            Dim start = Buf.Position
            Value(t, v)
            Dim bytes = Buf.ToArray().Skip(CInt(start) + 1).ToArray()
            Buf.SetLength(start)
            B.Write(bytes)
            Return
        End If
        Select Case t.Name
            Case "tinyint", "smallint", "int", "bigint"
                If isNull Then U8(0) : Return
                U8(IntLen(t)) : B.Write(BitConverter.GetBytes(CLng(v)), 0, IntLen(t))
            Case "bit"
                If isNull Then U8(0) : Return
                U8(1) : U8(If(CBool(v), 1, 0))
            Case "real", "float"
                If isNull Then U8(0) : Return
                If t.Name = "real" Then U8(4) : B.Write(CSng(v)) Else U8(8) : B.Write(CDbl(v))
            Case "money"
                If isNull Then U8(0) : Return
                Dim m = CLng(Decimal.Round(CDec(v) * 10000D))
                U8(8) : I32(CInt(m >> 32)) : B.Write(CUInt(m And &HFFFFFFFFL))
            Case "datetime", "smalldatetime"
                If isNull Then U8(0) : Return
                Dim d = CDate(v), days = (d.Date - New DateTime(1900, 1, 1)).Days
                Dim t300 = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))
                If t300 >= 25920000 Then days += 1 : t300 = 0
                U8(8) : I32(days) : B.Write(CUInt(t300))
            Case "date"
                If isNull Then U8(0) : Return
                U8(3) : B.Write(BitConverter.GetBytes((CDate(v).Date - DateTime.MinValue).Days), 0, 3)
            Case "decimal", "numeric"
                If isNull Then U8(0) : Return
                Dim len = DecLen(t.Precision), d = CDec(v)
                For k = 1 To t.Scale
                    d *= 10D
                Next
                Dim mag = New BigInteger(Decimal.Truncate(Math.Abs(d))).ToByteArray()
                Dim bytes(len - 2) As Byte
                Array.Copy(mag, bytes, Math.Min(mag.Length, bytes.Length))
                U8(len) : U8(If(d < 0, 0, 1)) : B.Write(bytes)
            Case "uniqueidentifier"
                If isNull Then U8(0) : Return
                U8(16) : B.Write(CType(v, Guid).ToByteArray())
            Case Else
                Dim bytes = If(isNull, Nothing, If(t.IsBinary, CType(v, Byte()), Encoding.Unicode.GetBytes(CStr(v))))
                If IsPlp(t) Then
                    If isNull Then B.Write(-1L) : Return
                    B.Write(CLng(bytes.Length))
                    If bytes.Length > 0 Then I32(bytes.Length) : B.Write(bytes)
                    I32(0)
                Else
                    If isNull Then U16(&HFFFF) : Return
                    U16(bytes.Length) : B.Write(bytes)
                End If
        End Select
    End Sub

    ''' <summary>COLMETADATA (with TABNAME and COLINFO when browse information was asked for) and the rows.</summary>
    Public Sub Result(cols As List(Of OutCol), rows As List(Of Object()), browse As Boolean)
        U8(&H81) : U16(cols.Count)
        Dim fixedLen = cols.Select(Function(c) Not c.Nullable AndAlso FixedType(c.Type) <> 0).ToArray()
        For i = 0 To cols.Count - 1
            Dim c = cols(i)
            I32(0)
            U16(If(c.Nullable, 1, 0) Or If(c.Identity, &H10, If(c.BaseTable IsNot Nothing, 8, 0)) Or If(browse AndAlso c.Key, &H4000, 0))
            TypeInfo(c.Type, fixedLen(i)) : BVarChar(c.Name)
        Next
        If browse Then
            Dim tables = cols.Where(Function(c) c.BaseTable IsNot Nothing).Select(Function(c) c.BaseTable).Distinct(StringComparer.OrdinalIgnoreCase).ToList()
            U8(&HA4) : U16(tables.Sum(Function(x) 3 + 2 * x.Length))
            For Each tn In tables
                U8(1) : U16(tn.Length) : B.Write(Encoding.Unicode.GetBytes(tn))
            Next
            Dim diff = Function(c As OutCol) c.BaseColumn IsNot Nothing AndAlso c.BaseColumn <> c.Name
            U8(&HA5) : U16(cols.Sum(Function(c) 3 + If(diff(c), 1 + 2 * c.BaseColumn.Length, 0)))
            For i = 0 To cols.Count - 1
                Dim c = cols(i)
                U8(i + 1)
                U8(If(c.BaseTable Is Nothing, 0, tables.FindIndex(Function(x) x.Equals(c.BaseTable, StringComparison.OrdinalIgnoreCase)) + 1))
                U8(If(c.BaseTable Is Nothing, 4, 0) Or If(c.Key, 8, 0) Or If(diff(c), &H20, 0))
                If diff(c) Then BVarChar(c.BaseColumn)
            Next
        End If
        For Each r In rows
            U8(&HD1)
            For i = 0 To cols.Count - 1
                Value(cols(i).Type, r(i), fixedLen(i))
            Next
        Next
    End Sub
End Class

''' <summary>One client connection: packets, login, batches, RPC calls, transaction manager requests.</summary>
Public Class Session
    Private ReadOnly Client As TcpClient, Net As NetworkStream, Spid As Integer
    Private E As Engine
    Private PacketSize As Integer = 4096
    Private TranId As Long

    Public Sub New(client As TcpClient, spid As Integer)
        Me.Client = client
        Net = client.GetStream()
        Me.Spid = spid
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                ' A reset request only restores NOCOUNT, FMTONLY, NO_BROWSETABLE and the login
                ' database, and rolls back when status bit 0x08 is set. SQL Server's connection
                ' reset also restores its other session settings.
                If E IsNot Nothing AndAlso (status And &H18) <> 0 Then Reset((status And &H8) <> 0)
                Select Case type
                    Case &H12 : Prelogin()
                    Case &H10 : Login(msg)
                    Case &H1 : Batch(msg)
                    Case &H3 : Rpc(msg)
                    Case &HE : TransactionManager(msg)
                    ' Messages are read one at a time, so an attention is only seen and
                    ' acknowledged after the previous request has finished, and nothing running is
                    ' cancelled. SQL Server interrupts the running batch.
                    Case &H6
                        Dim w As New TdsWriter()
                        w.Done(&HFD, &H20, 0, 0)
                        Send(w)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session {0}: {1}", Spid, ex)
        Finally
            If E IsNot Nothing Then E.Close()
            Client.Close()
        End Try
    End Sub

    Private Function ReadFully(n As Integer) As Byte()
        Dim buf(n - 1) As Byte, got = 0
        While got < n
            Dim r = Net.Read(buf, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return buf
    End Function

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim data As New MemoryStream(), first = True
        Do
            Dim h = ReadFully(8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim body = ReadFully((h(2) * 256 + h(3)) - 8)
            If body Is Nothing Then Return Nothing
            data.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Return data.ToArray()
        Loop
    End Function

    Private Sub Send(w As TdsWriter)
        Dim data = w.Buf.ToArray(), pos = 0, id = 1
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos), last = pos + n >= data.Length
            Dim h As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), CByte(Spid >> 8), CByte(Spid And 255), CByte(id And 255), 0}
            Net.Write(h, 0, 8)
            Net.Write(data, pos, n)
            pos += n : id += 1
            If last Then Exit Do
        Loop
    End Sub

    Private Sub Reset(full As Boolean)
        If full AndAlso E.TranCount > 0 Then E.EndTran(False, True)
        E.NoCount = False : E.FmtOnly = False : E.NoBrowse = False
        If Not E.Db.Equals(E.LoginDb, StringComparison.OrdinalIgnoreCase) Then E.Use(E.LoginDb)
    End Sub

    Private Sub Prelogin()
        ' options VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (off)
        Dim r As Byte() = {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
                           10, 50, 6, 64, 0, 0, 2, 0, 0}
        Dim w As New TdsWriter()
        w.Buf.Write(r, 0, r.Length)
        Send(w)
    End Sub

    Private Sub Login(msg As Byte())
        Dim size = BitConverter.ToInt32(msg, 8)
        If size >= 512 AndAlso size <= 32767 Then PacketSize = size
        ' The login name and password in the LOGIN7 record are never read, so any credentials are
        ' accepted, unlike SQL Server.
        Dim dbOff = BitConverter.ToUInt16(msg, 68), dbLen = BitConverter.ToUInt16(msg, 70)
        ' When the login names no database, the session goes to master rather than to the login's
        ' default database as on SQL Server.
        Dim db = If(dbLen > 0, Encoding.Unicode.GetString(msg, dbOff, dbLen * 2), "master")
        Dim w As New TdsWriter()
        Try
            E = New Engine(db)
        Catch ex As Exception
            w.Error(Engine.Number(ex), Engine.Message(ex))
            w.Done(&HFD, 2, 0, 0)
            Send(w)
            Return
        End Try
        w.EnvChange(1, E.Db, "master")
        w.EnvBytes(7, {&H9, &H4, &HD0, &H0, &H34}, {})
        w.EnvChange(2, "us_english", "")
        w.EnvChange(4, PacketSize.ToString(), "4096")
        w.LoginAck()
        w.Done(&HFD, 0, 0, 0)
        Send(w)
    End Sub

    Private Sub Fail(w As TdsWriter, ex As Exception, token As Byte)
        If Not TypeOf ex Is TSqlError AndAlso Not TypeOf ex Is Mono.Data.Sqlite.SqliteException Then Console.Error.WriteLine("session {0}: {1}", Spid, ex)
        w.Error(Engine.Number(ex), Engine.Message(ex))
        w.Done(token, 2, 0, 0)
    End Sub

    Private Sub Batch(msg As Byte())
        Dim hdr = BitConverter.ToInt32(msg, 0)
        Dim w As New TdsWriter()
        E.W = w : E.InRpc = False
        Try
            E.RunBatch(Encoding.Unicode.GetString(msg, hdr, msg.Length - hdr), New Scope())
            w.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            Fail(w, ex, &HFD)
        End Try
        Send(w)
    End Sub

    Private Sub Rpc(msg As Byte())
        Dim pos = BitConverter.ToInt32(msg, 0)
        Dim w As New TdsWriter()
        E.W = w : E.InRpc = True
        Try
            While pos < msg.Length
                Dim nameLen = BitConverter.ToUInt16(msg, pos), name As String
                pos += 2
                If nameLen = &HFFFF Then
                    Dim id = BitConverter.ToUInt16(msg, pos)
                    ' Only procedure id 10 is recognised. Any other built-in procedure id becomes
                    ' a name such as "#11", which RunRpc then looks up like an ordinary procedure;
                    ' SQL Server would run its own built-in procedure instead.
                    name = If(id = 10, "sp_executesql", "#" & id)
                    pos += 2
                Else
                    name = Encoding.Unicode.GetString(msg, pos, nameLen * 2)
                    pos += nameLen * 2
                End If
                pos += 2
                Dim ps As New List(Of RpcParam)
                While pos < msg.Length AndAlso msg(pos) <> &HFF AndAlso msg(pos) <> &H80 AndAlso msg(pos) <> &HFE
                    ps.Add(ReadParam(msg, pos))
                End While
                RunRpc(name, ps, w)
                pos += 1
            End While
        Catch ex As Exception
            Fail(w, ex, &HFE)
        End Try
        Send(w)
    End Sub

    Private Sub RunRpc(name As String, ps As List(Of RpcParam), w As TdsWriter)
        Try
            Dim sc As Scope, vars As New List(Of String)
            If name = "sp_executesql" Then
                sc = New Scope()
                For Each p In ps.Skip(2)
                    sc.Vars(p.Name.TrimStart("@"c)) = New Var With {.Type = p.Type, .Value = Storage(p.Value)}
                Next
                vars.AddRange(ps.Select(Function(p) p.Name.TrimStart("@"c)))
                E.RunBatch(CStr(ps(0).Value), sc)
            Else
                Dim parts = name.Split("."c).Select(Function(x) x.Trim("["c, "]"c)).ToList()
                Dim args = ps.Select(Function(p) New ProcArg With {.Name = If(p.Name = "", Nothing, p.Name.TrimStart("@"c)), .Value = Storage(p.Value), .IsOutput = p.IsOutput}).ToList()
                sc = E.CallProc(If(parts.Count >= 3, parts(0), Nothing), parts.Last(), args)
                vars.AddRange(args.Select(Function(a) If(a.Param Is Nothing, "", a.Param.Name)))
            End If
            w.ReturnStatus(sc.ReturnStatus)
            For k = 0 To ps.Count - 1
                If Not ps(k).IsOutput Then Continue For
                Dim v As Var = Nothing
                w.ReturnValue(k, ps(k).Name, ps(k).Type, If(sc.Vars.TryGetValue(vars(k), v), v.Value, ps(k).Value))
            Next
            w.Done(&HFE, 0, 0, 0)
        Catch ex As Exception
            Fail(w, ex, &HFE)
        End Try
    End Sub

    Private Shared Function ReadParam(m As Byte(), ByRef pos As Integer) As RpcParam
        Dim nl = m(pos)
        Dim p As New RpcParam With {.Name = Encoding.Unicode.GetString(m, pos + 1, nl * 2)}
        pos += 1 + nl * 2
        p.IsOutput = (m(pos) And 1) <> 0
        Dim tb = m(pos + 1)
        pos += 2
        Dim vl As Integer
        Select Case tb
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24    ' INTN BITN FLTN MONEYN DATETIMEN GUID
                Dim max = m(pos)
                vl = m(pos + 1) : pos += 2
                Select Case tb
                    Case &H26 : p.Type = SqlType.Parse({"tinyint", "smallint", "", "int", "", "", "", "bigint"}(max - 1))
                    Case &H68 : p.Type = SqlType.Parse("bit")
                    Case &H6D : p.Type = SqlType.Parse(If(max = 4, "real", "float"))
                    Case &H6E : p.Type = SqlType.Parse("money")
                    Case &H6F : p.Type = SqlType.Parse("datetime")
                    Case Else : p.Type = SqlType.Parse("uniqueidentifier")
                End Select
                If vl = 0 Then
                    p.Value = DBNull.Value
                ElseIf tb = &H24 Then
                    p.Value = New Guid(m.Skip(pos).Take(16).ToArray())
                ElseIf tb = &H6F Then
                    p.Value = If(vl = 4, New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, pos)).AddMinutes(BitConverter.ToUInt16(m, pos + 2)),
                                 New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(m, pos)).AddTicks(CLng(BitConverter.ToUInt32(m, pos + 4) * TimeSpan.TicksPerSecond / 300.0)))
                ElseIf tb = &H6D Then
                    p.Value = If(vl = 4, CDbl(BitConverter.ToSingle(m, pos)), BitConverter.ToDouble(m, pos))
                ElseIf tb = &H6E Then
                    p.Value = If(vl = 4, BitConverter.ToInt32(m, pos), (CLng(BitConverter.ToInt32(m, pos)) << 32) Or BitConverter.ToUInt32(m, pos + 4)) / 10000D
                Else
                    Dim l = If(vl = 1, m(pos), If(vl = 2, BitConverter.ToInt16(m, pos), If(vl = 4, BitConverter.ToInt32(m, pos), BitConverter.ToInt64(m, pos))))
                    p.Value = If(tb = &H68, CObj(l <> 0), CObj(l))
                End If
                pos += vl
            Case &H6A, &H6C                             ' DECIMALN NUMERICN
                p.Type = SqlType.Parse("decimal(" & m(pos + 1) & "," & m(pos + 2) & ")")
                vl = m(pos + 3) : pos += 4
                If vl = 0 Then
                    p.Value = DBNull.Value
                Else
                    Dim d = CDec(New BigInteger(m.Skip(pos + 1).Take(vl - 1).Concat({CByte(0)}).ToArray()))
                    For k = 1 To p.Type.Scale
                        d /= 10D
                    Next
                    p.Value = If(m(pos) = 0, -d, d)
                End If
                pos += vl
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD      ' NVARCHAR NCHAR VARCHAR CHAR VARBINARY BINARY
                Dim max = BitConverter.ToUInt16(m, pos), bin = tb = &HA5 OrElse tb = &HAD, uni = tb = &HE7 OrElse tb = &HEF
                pos += If(bin, 2, 7)
                p.Type = SqlType.Parse(If(bin, "varbinary", If(uni, "nvarchar", "varchar")) & "(" & If(max = &HFFFF, "max", (If(uni, max \ 2, max)).ToString()) & ")")
                Dim bytes As Byte() = Nothing
                If max = &HFFFF Then
                    Dim total = BitConverter.ToInt64(m, pos)
                    pos += 8
                    If total <> -1 Then
                        Dim ms As New MemoryStream()
                        Do
                            Dim chunk = BitConverter.ToInt32(m, pos)
                            pos += 4
                            If chunk = 0 Then Exit Do
                            ms.Write(m, pos, chunk) : pos += chunk
                        Loop
                        bytes = ms.ToArray()
                    End If
                Else
                    vl = BitConverter.ToUInt16(m, pos) : pos += 2
                    If vl <> &HFFFF Then bytes = m.Skip(pos).Take(vl).ToArray() : pos += vl
                End If
                p.Value = If(bytes Is Nothing, DBNull.Value, If(bin, CObj(bytes), If(uni, Encoding.Unicode.GetString(bytes), Encoding.GetEncoding(1252).GetString(bytes))))
            Case &H63, &H23, &H22                       ' NTEXT TEXT IMAGE
                pos += If(tb = &H22, 4, 9)
                p.Type = SqlType.Parse(If(tb = &H63, "ntext", If(tb = &H23, "text", "image")))
                vl = BitConverter.ToInt32(m, pos) : pos += 4
                Dim bytes = If(vl = -1, Nothing, m.Skip(pos).Take(vl).ToArray())
                If vl > 0 Then pos += vl
                p.Value = If(bytes Is Nothing, DBNull.Value, If(tb = &H22, CObj(bytes), If(tb = &H63, Encoding.Unicode.GetString(bytes), Encoding.GetEncoding(1252).GetString(bytes))))
            Case &H28, &H2A                             ' DATEN DATETIME2N
                Dim scale = If(tb = &H2A, CInt(m(pos)), 0)
                If tb = &H2A Then pos += 1
                ' Datetime2 parameters are decoded to full tick precision but typed as datetime.
                ' When they are stored they are rounded to 1/300 s, so 12:00:00.1234567 becomes
                ' 12:00:00.123, whereas SQL Server keeps datetime2's 100 ns steps.
                p.Type = SqlType.Parse(If(tb = &H28, "date", "datetime"))
                vl = m(pos) : pos += 1
                If vl = 0 Then
                    p.Value = DBNull.Value
                Else
                    Dim tl = vl - 3, ticks = 0L
                    For k = tl - 1 To 0 Step -1
                        ticks = ticks * 256 + m(pos + k)
                    Next
                    For k = scale To 6
                        ticks *= 10
                    Next
                    p.Value = DateTime.MinValue.AddDays(m(pos + tl) Or (CInt(m(pos + tl + 1)) << 8) Or (CInt(m(pos + tl + 2)) << 16)).AddTicks(ticks)
                End If
                pos += vl
            Case Else
                Throw New TSqlError("Parameter type 0x" & tb.ToString("X2") & " is not supported by this SQL Server stand-in.")
        End Select
        Return p
    End Function

    Private Sub TransactionManager(msg As Byte())
        Dim pos = BitConverter.ToInt32(msg, 0), req = BitConverter.ToUInt16(msg, pos)
        Dim w As New TdsWriter()
        Try
            Select Case req
                Case 5      ' TM_BEGIN_XACT
                    E.BeginTran()
                    TranId += 1
                    w.EnvBytes(8, BitConverter.GetBytes(TranId), {})
                Case 7, 8   ' TM_COMMIT_XACT, TM_ROLLBACK_XACT
                    E.EndTran(req = 7, True)
                    w.EnvBytes(If(req = 7, 9, 10), {}, BitConverter.GetBytes(TranId))
                Case Else
                    Throw New TSqlError("Transaction manager request " & req & " is not supported by this SQL Server stand-in (use Enlist=false).")
            End Select
            w.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            Fail(w, ex, &HFD)
        End Try
        Send(w)
    End Sub
End Class

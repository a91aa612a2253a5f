' Stand-in for SQL Server, written for this project: the SQLite side. One SQLite file per
' database (<dataFolder>/<Db>.db, created from <scriptFolder>/<Db>.sql), a catalog of the
' declared SQL Server column types (_tsql_columns), stored procedure texts (_tsql_procs),
' T-SQL functions registered in SQLite, and value conversions.
Imports System.Globalization
Imports Mono.Data.Sqlite

''' <summary>A SQL Server data type as declared: name, length (-1 = MAX), precision, scale.</summary>
Public Class SqlType
    Public Name As String
    Public Length As Integer
    Public Precision As Integer
    Public Scale As Integer

    Public Shared Function Parse(text As String, Optional defaultLength As Integer = 1) As SqlType
        Dim s = text.Replace("[", "").Replace("]", "").Trim().ToLowerInvariant()
        Dim args As String() = Nothing
        Dim p = s.IndexOf("("c)
        If p >= 0 Then
            args = s.Substring(p + 1, s.LastIndexOf(")"c) - p - 1).Split(","c).Select(Function(a) a.Trim()).ToArray()
            s = s.Substring(0, p).Trim()
        End If
        s = RegularExpressions.Regex.Replace(s, "\s+", " ")
        Select Case s
            Case "integer" : s = "int"
            Case "dec" : s = "decimal"
            Case "double precision" : s = "float"
            Case "smallmoney" : s = "money"
            ' Datetime2 and datetimeoffset both become datetime. The offset is dropped and times
            ' round to 1/300 s, whereas SQL Server keeps them as distinct types.
            Case "datetime2", "datetimeoffset" : s = "datetime"
            Case "sysname" : s = "nvarchar" : args = {"128"}
            ' Xml is handled as nvarchar(max) here, whereas in SQL Server it is a type of its own.
            Case "xml" : s = "nvarchar" : args = {"max"}
            ' Rowversion and timestamp become ordinary binary(8) columns, whereas in SQL Server
            ' they are a type of their own.
            Case "rowversion", "timestamp" : s = "binary" : args = {"8"}
        End Select
        Dim t As New SqlType With {.Name = s}
        Select Case s
            Case "char", "varchar", "nchar", "nvarchar", "binary", "varbinary"
                t.Length = If(args Is Nothing, defaultLength, If(args(0) = "max", -1, CInt(args(0))))
            Case "text", "ntext", "image" : t.Length = -1
            Case "decimal", "numeric"
                t.Precision = If(args Is Nothing, 18, CInt(args(0)))
                t.Scale = If(args Is Nothing OrElse args.Length < 2, 0, CInt(args(1)))
            Case "money" : t.Precision = 19 : t.Scale = 4
            Case "float" : If args IsNot Nothing AndAlso CInt(args(0)) <= 24 Then t.Name = "real"
        End Select
        Return t
    End Function

    Public ReadOnly Property IsText As Boolean
        Get
            Return Name = "char" OrElse Name = "varchar" OrElse Name = "nchar" OrElse Name = "nvarchar" OrElse Name = "text" OrElse Name = "ntext"
        End Get
    End Property

    Public ReadOnly Property IsBinary As Boolean
        Get
            Return Name = "binary" OrElse Name = "varbinary" OrElse Name = "image"
        End Get
    End Property

    ''' <summary>Rank among numeric types (0 = not numeric), for the result type of arithmetic.</summary>
    Public ReadOnly Property NumRank As Integer
        Get
            Return Array.IndexOf({"bit", "tinyint", "smallint", "int", "bigint", "money", "decimal", "numeric", "real", "float"}, Name) + 1
        End Get
    End Property

    Public Overrides Function ToString() As String
        If IsText AndAlso Name <> "text" AndAlso Name <> "ntext" OrElse Name = "binary" OrElse Name = "varbinary" Then
            Return Name & "(" & If(Length < 0, "max", Length.ToString()) & ")"
        End If
        If Name = "decimal" OrElse Name = "numeric" Then Return Name & "(" & Precision & "," & Scale & ")"
        Return Name
    End Function

    ''' <summary>Declared type for the SQLite column: SQLite takes no MAX, and dates get text affinity
    ''' so that '20240105' is not stored as a number before it is normalized.</summary>
    Public Function SqliteDecl() As String
        If Name = "datetime" OrElse Name = "smalldatetime" OrElse Name = "date" Then Return Name & "_text"
        Return If(Length < 0, Name, ToString())
    End Function
End Class

''' <summary>An error reported to the client as a SQL Server error.</summary>
Public Class TSqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(message As String, Optional number As Integer = 50000)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

''' <summary>Conversions between client values, SQLite storage values and declared types.</summary>
Public Module Values
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"
    Private ReadOnly DateFormats As String() = {DateFormat, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyyMMdd",
        "yyyy-MM-ddTHH:mm:ss.fff", "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fffffff", "dd/MM/yyyy", "dd/MM/yyyy HH:mm:ss"}
    Private ReadOnly Styles As New Dictionary(Of Integer, String) From {
        {1, "MM/dd/yy"}, {3, "dd/MM/yy"}, {4, "dd.MM.yy"}, {5, "dd-MM-yy"}, {8, "HH:mm:ss"}, {12, "yyMMdd"}, {23, "yyyy-MM-dd"},
        {101, "MM/dd/yyyy"}, {102, "yyyy.MM.dd"}, {103, "dd/MM/yyyy"}, {104, "dd.MM.yyyy"}, {105, "dd-MM-yyyy"}, {108, "HH:mm:ss"},
        {112, "yyyyMMdd"}, {120, "yyyy-MM-dd HH:mm:ss"}, {121, DateFormat}, {126, "yyyy-MM-ddTHH:mm:ss.fff"}}

    Public Function IsNull(o As Object) As Boolean
        Return o Is Nothing OrElse TypeOf o Is DBNull
    End Function

    ''' <summary>SQL Server keeps datetime in 1/300 s: round to that, so text and wire value agree.</summary>
    Public Function RoundDate(d As DateTime) As DateTime
        Dim t300 = Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond)
        Return d.Date.AddTicks(CLng(t300 * TimeSpan.TicksPerSecond / 300.0))
    End Function

    Public Function DateText(d As DateTime) As String
        Return RoundDate(d).ToString(DateFormat, Inv)
    End Function

    Public Function ToDate(o As Object) As DateTime
        If TypeOf o Is DateTime Then Return CType(o, DateTime)
        If TypeOf o Is String Then
            Dim s = CStr(o).Trim(), d As DateTime
            ' Dates are parsed with fixed formats in the invariant culture, whatever SET
            ' DATEFORMAT or the language says, and the day-first dd/MM/yyyy is tried before any
            ' month-first form. So '05/01/2024' is 5 January here, while SQL Server under
            ' us_english reads it as 1 May.
            If DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.None, d) OrElse DateTime.TryParse(s, Inv, DateTimeStyles.None, d) Then Return d
            Throw New TSqlError("Conversion failed when converting date and/or time from character string.", 241)
        End If
        If TypeOf o Is Byte() Then Throw New TSqlError("Conversion failed when converting binary to datetime.", 241)
        Return New DateTime(1900, 1, 1).AddDays(ToDbl(o))
    End Function

    Public Function ToDbl(o As Object) As Double
        If TypeOf o Is String Then
            Dim d As Double
            If Double.TryParse(CStr(o).Trim(), NumberStyles.Float, Inv, d) Then Return d
            Throw New TSqlError("Error converting data type nvarchar to numeric ('" & CStr(o) & "').", 8114)
        End If
        If TypeOf o Is Boolean Then Return If(CBool(o), 1, 0)
        If TypeOf o Is DateTime Then Return (CType(o, DateTime) - New DateTime(1900, 1, 1)).TotalDays
        Return Convert.ToDouble(o, Inv)
    End Function

    Public Function ToDec(o As Object) As Decimal
        If TypeOf o Is Decimal Then Return CDec(o)
        If TypeOf o Is Long OrElse TypeOf o Is Integer OrElse TypeOf o Is Short OrElse TypeOf o Is Byte Then Return Convert.ToDecimal(o)
        If TypeOf o Is String Then
            Dim d As Decimal
            If Decimal.TryParse(CStr(o).Trim(), NumberStyles.Float, Inv, d) Then Return d
        End If
        Return CDec(ToDbl(o))
    End Function

    Public Function ToLong(o As Object) As Long
        If TypeOf o Is Long OrElse TypeOf o Is Integer OrElse TypeOf o Is Short OrElse TypeOf o Is Byte Then Return Convert.ToInt64(o)
        If TypeOf o Is Boolean Then Return If(CBool(o), 1L, 0L)
        If TypeOf o Is String Then
            Dim l As Long
            If Long.TryParse(CStr(o).Trim(), NumberStyles.Integer, Inv, l) Then Return l
            Throw New TSqlError("Conversion failed when converting the nvarchar value '" & CStr(o) & "' to data type int.", 245)
        End If
        Return CLng(Math.Truncate(ToDbl(o)))
    End Function

    Public Function ToBool(o As Object) As Boolean
        If TypeOf o Is Boolean Then Return CBool(o)
        If TypeOf o Is String Then
            Dim s = CStr(o).Trim()
            If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return True
            If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return False
        End If
        Return ToDbl(o) <> 0
    End Function

    Public Function ToGuid(o As Object) As Guid
        If TypeOf o Is Guid Then Return CType(o, Guid)
        If TypeOf o Is Byte() Then Return New Guid(CType(o, Byte()))
        Dim g As Guid
        If Guid.TryParse(CStr(o).Trim(), g) Then Return g
        Throw New TSqlError("Conversion failed when converting from a character string to uniqueidentifier.", 8169)
    End Function

    Public Function ToBytes(o As Object) As Byte()
        If TypeOf o Is Byte() Then Return CType(o, Byte())
        If TypeOf o Is Guid Then Return CType(o, Guid).ToByteArray()
        Return Encoding.Unicode.GetBytes(ToStr(o))
    End Function

    Public Function ToStr(o As Object, Optional style As Integer = -1) As String
        If TypeOf o Is String Then
            If style >= 0 AndAlso Styles.ContainsKey(style) Then
                Dim d As DateTime
                If DateTime.TryParseExact(CStr(o), DateFormats, Inv, DateTimeStyles.None, d) Then Return d.ToString(Styles(style), Inv)
            End If
            Return CStr(o)
        End If
        If TypeOf o Is DateTime Then
            Return If(style >= 0 AndAlso Styles.ContainsKey(style), CType(o, DateTime).ToString(Styles(style), Inv), DateText(CType(o, DateTime)))
        End If
        ' Float and real convert to text with up to 15 decimals and no exponent, so 1234567.0
        ' gives '1234567'. SQL Server's default style gives '1.23457e+006'.
        If TypeOf o Is Double OrElse TypeOf o Is Single Then Return CDbl(o).ToString("0.###############", Inv)
        If TypeOf o Is Boolean Then Return If(CBool(o), "1", "0")
        If TypeOf o Is Guid Then Return CType(o, Guid).ToString("D").ToUpperInvariant()
        If TypeOf o Is Byte() Then Return Encoding.Unicode.GetString(CType(o, Byte()))
        Return Convert.ToString(o, Inv)
    End Function

    ''' <summary>A client or reader value as SQLite stores it (integer, real, text, blob).</summary>
    Public Function Storage(o As Object) As Object
        If IsNull(o) Then Return DBNull.Value
        If TypeOf o Is Boolean Then Return If(CBool(o), 1L, 0L)
        If TypeOf o Is Integer OrElse TypeOf o Is Short OrElse TypeOf o Is Byte OrElse TypeOf o Is Long Then Return Convert.ToInt64(o)
        If TypeOf o Is Single OrElse TypeOf o Is Decimal Then Return Convert.ToDouble(o)
        If TypeOf o Is DateTime Then Return DateText(CType(o, DateTime))
        If TypeOf o Is Guid Then Return ToStr(o)
        If TypeOf o Is Char Then Return o.ToString()
        Return o
    End Function

    ''' <summary>A value converted to a declared type, in SQLite storage form (variables, CONVERT, CAST).</summary>
    Public Function Coerce(o As Object, t As SqlType, Optional style As Integer = -1) As Object
        If IsNull(o) Then Return DBNull.Value
        If t Is Nothing Then Return Storage(o)
        Select Case t.Name
            Case "bit" : Return If(ToBool(o), 1L, 0L)
            ' There is no range check: 3000000000 coerced to int stays 3000000000, where SQL
            ' Server raises an arithmetic overflow.
            Case "tinyint", "smallint", "int", "bigint" : Return ToLong(o)
            ' Decimal and money values are stored as double, so only about 15 significant digits
            ' survive. The declared precision is never checked, whereas SQL Server keeps exact
            ' decimals up to 38 digits and raises an overflow when a value exceeds the precision.
            Case "decimal", "numeric", "money" : Return CDbl(Math.Round(ToDec(o), t.Scale, MidpointRounding.AwayFromZero))
            Case "float", "real" : Return ToDbl(o)
            Case "datetime", "smalldatetime" : Return DateText(ToDate(o))
            Case "date" : Return DateText(ToDate(o).Date)
            Case "uniqueidentifier" : Return ToStr(ToGuid(o))
            Case "binary", "varbinary", "image" : Return ToBytes(o)
        End Select
        If t.IsText Then
            Dim s = ToStr(o, style)
            Return If(t.Length > 0 AndAlso s.Length > t.Length, s.Substring(0, t.Length), s)
        End If
        Return Storage(o)
    End Function

    ''' <summary>A value as the .NET type the TDS writer sends for a declared type.</summary>
    Public Function ToWire(o As Object, t As SqlType) As Object
        If IsNull(o) Then Return DBNull.Value
        Select Case t.Name
            Case "bit" : Return ToBool(o)
            Case "tinyint", "smallint", "int", "bigint" : Return ToLong(o)
            Case "decimal", "numeric", "money" : Return Math.Round(ToDec(o), t.Scale, MidpointRounding.AwayFromZero)
            Case "float", "real" : Return ToDbl(o)
            Case "datetime", "smalldatetime", "date" : Return ToDate(o)
            Case "uniqueidentifier" : Return ToGuid(o)
        End Select
        If t.IsBinary Then Return ToBytes(o)
        Return ToStr(o)
    End Function

    ' ---- helpers for the registered functions ----
    Public Function AnyNull(a As Object()) As Boolean
        Return a.Any(Function(x) IsNull(x))
    End Function

    Public Function DatePart(part As String, d As DateTime) As Long
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return d.Year
            Case "quarter", "qq", "q" : Return (d.Month - 1) \ 3 + 1
            Case "month", "mm", "m" : Return d.Month
            Case "dayofyear", "dy", "y" : Return d.DayOfYear
            Case "day", "dd", "d" : Return d.Day
            ' Weeks always start on Sunday, and weekday 1 is always Sunday, ignoring SET
            ' DATEFIRST, which SQL Server honours.
            Case "week", "wk", "ww" : Return (d.DayOfYear - 1 + CInt(New DateTime(d.Year, 1, 1).DayOfWeek)) \ 7 + 1
            Case "weekday", "dw" : Return CInt(d.DayOfWeek) + 1
            Case "hour", "hh" : Return d.Hour
            Case "minute", "mi", "n" : Return d.Minute
            Case "second", "ss", "s" : Return d.Second
            Case "millisecond", "ms" : Return d.Millisecond
            Case "iso_week", "isowk", "isoww"
                Dim wd = CInt(d.DayOfWeek) : If wd = 0 Then wd = 7
                Return (d.AddDays(4 - wd).DayOfYear - 1) \ 7 + 1
        End Select
        Throw New TSqlError("'" & part & "' is not a recognized datepart option.", 155)
    End Function

    Public Function DateAdd(part As String, n As Long, d As DateTime) As DateTime
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return d.AddYears(CInt(n))
            Case "quarter", "qq", "q" : Return d.AddMonths(CInt(n) * 3)
            Case "month", "mm", "m" : Return d.AddMonths(CInt(n))
            Case "dayofyear", "dy", "y", "day", "dd", "d", "weekday", "dw" : Return d.AddDays(n)
            Case "week", "wk", "ww" : Return d.AddDays(7 * n)
            Case "hour", "hh" : Return d.AddHours(n)
            Case "minute", "mi", "n" : Return d.AddMinutes(n)
            Case "second", "ss", "s" : Return d.AddSeconds(n)
            Case "millisecond", "ms" : Return d.AddMilliseconds(n)
        End Select
        Throw New TSqlError("'" & part & "' is not a recognized dateadd option.", 155)
    End Function

    Public Function DateDiff(part As String, a As DateTime, b As DateTime) As Long
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return b.Year - a.Year
            Case "quarter", "qq", "q" : Return (b.Year - a.Year) * 4 + (b.Month - 1) \ 3 - (a.Month - 1) \ 3
            Case "month", "mm", "m" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
            Case "dayofyear", "dy", "y", "day", "dd", "d", "weekday", "dw" : Return CLng((b.Date - a.Date).TotalDays)
            Case "week", "wk", "ww" : Return CLng((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays) \ 7
            Case "hour", "hh" : Return CLng(Math.Floor(b.Ticks / TimeSpan.TicksPerHour) - Math.Floor(a.Ticks / TimeSpan.TicksPerHour))
            Case "minute", "mi", "n" : Return CLng(Math.Floor(b.Ticks / TimeSpan.TicksPerMinute) - Math.Floor(a.Ticks / TimeSpan.TicksPerMinute))
            Case "second", "ss", "s" : Return CLng(Math.Floor(b.Ticks / TimeSpan.TicksPerSecond) - Math.Floor(a.Ticks / TimeSpan.TicksPerSecond))
            Case "millisecond", "ms" : Return CLng((b - a).TotalMilliseconds)
        End Select
        Throw New TSqlError("'" & part & "' is not a recognized datediff option.", 155)
    End Function
End Module

' ---- T-SQL functions registered in every SQLite connection ----
<SqliteFunction(Name:="getdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnGetDate : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return DateText(DateTime.Now)
    End Function
End Class

<SqliteFunction(Name:="newid", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnNewId : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return ToStr(Guid.NewGuid())
    End Function
End Class

<SqliteFunction(Name:="len", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnLen : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return If(AnyNull(a), DBNull.Value, CObj(CLng(ToStr(a(0)).TrimEnd(" "c).Length)))
    End Function
End Class

<SqliteFunction(Name:="datalength", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnDataLength : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If AnyNull(a) Then Return DBNull.Value
        ' Any text counts 2 bytes per character and any other non-binary value counts 8. So
        ' DATALENGTH of varchar 'abc' gives 6 and of an int gives 8, where SQL Server gives 3 and
        ' 4.
        Return CLng(If(TypeOf a(0) Is Byte(), CType(a(0), Byte()).Length, If(TypeOf a(0) Is String, 2 * CStr(a(0)).Length, 8)))
    End Function
End Class

<SqliteFunction(Name:="charindex", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnCharIndex : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If AnyNull(a) Then Return DBNull.Value
        Dim start = If(a.Length > 2, Math.Max(CInt(ToLong(a(2))) - 1, 0), 0), s = ToStr(a(1))
        If start > s.Length Then Return 0L
        Return CLng(s.IndexOf(ToStr(a(0)), start, StringComparison.OrdinalIgnoreCase) + 1)
    End Function
End Class

<SqliteFunction(Name:="_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnLeft : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If AnyNull(a) Then Return DBNull.Value
        Dim s = ToStr(a(0)), n = CInt(Math.Max(0, Math.Min(ToLong(a(1)), s.Length)))
        Return s.Substring(0, n)
    End Function
End Class

<SqliteFunction(Name:="_right", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnRight : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If AnyNull(a) Then Return DBNull.Value
        Dim s = ToStr(a(0)), n = CInt(Math.Max(0, Math.Min(ToLong(a(1)), s.Length)))
        Return s.Substring(s.Length - n)
    End Function
End Class

<SqliteFunction(Name:="year", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnYear : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return If(AnyNull(a), DBNull.Value, CObj(CLng(ToDate(a(0)).Year)))
    End Function
End Class

<SqliteFunction(Name:="month", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnMonth : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return If(AnyNull(a), DBNull.Value, CObj(CLng(ToDate(a(0)).Month)))
    End Function
End Class

<SqliteFunction(Name:="day", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnDay : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return If(AnyNull(a), DBNull.Value, CObj(CLng(ToDate(a(0)).Day)))
    End Function
End Class

<SqliteFunction(Name:="datepart", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnDatePart : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return If(AnyNull(a), DBNull.Value, CObj(DatePart(ToStr(a(0)), ToDate(a(1)))))
    End Function
End Class

<SqliteFunction(Name:="dateadd", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class FnDateAdd : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return If(AnyNull(a), DBNull.Value, CObj(DateText(DateAdd(ToStr(a(0)), ToLong(a(1)), ToDate(a(2))))))
    End Function
End Class

<SqliteFunction(Name:="datediff", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class FnDateDiff : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return If(AnyNull(a), DBNull.Value, CObj(DateDiff(ToStr(a(0)), ToDate(a(1)), ToDate(a(2)))))
    End Function
End Class

''' <summary>Text collation of SQL Server's default (Latin1_General_CI_AS): case-insensitive, trailing spaces ignored.</summary>
<SqliteFunction(Name:="TSQLCI", FuncType:=FunctionType.Collation)>
Public Class CollationCI : Inherits SqliteFunction
    Public Overrides Function Compare(a As String, b As String) As Integer
        Return String.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c), Inv, CompareOptions.IgnoreCase)
    End Function
End Class

''' <summary>CONVERT/CAST: _conv('type', value[, style]).</summary>
<SqliteFunction(Name:="_conv", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class FnConvert : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        Return Coerce(a(1), SqlType.Parse(CStr(a(0)), 30), If(a.Length > 2 AndAlso Not IsNull(a(2)), CInt(ToLong(a(2))), -1))
    End Function
End Class

''' <summary>"+" whose operand types are only known at run time: text concatenates, numbers add.</summary>
<SqliteFunction(Name:="_add", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnAdd : Inherits SqliteFunction
    Public Overrides Function Invoke(a As Object()) As Object
        If AnyNull(a) Then Return DBNull.Value
        ' Any text operand turns + into concatenation, so '1' + 1 gives '11' here. SQL Server
        ' converts '1' to int by type precedence and gives 2.
        If TypeOf a(0) Is String OrElse TypeOf a(1) Is String Then Return ToStr(a(0)) & ToStr(a(1))
        If TypeOf a(0) Is Long AndAlso TypeOf a(1) Is Long Then Return CLng(a(0)) + CLng(a(1))
        Return ToDbl(a(0)) + ToDbl(a(1))
    End Function
End Class

''' <summary>A column as declared in CREATE TABLE.</summary>
Public Class ColumnDef
    Public Table As String, Name As String, Type As SqlType
    Public Nullable As Boolean, Identity As Boolean, Key As Boolean
End Class

''' <summary>Database files, their catalogs and stored procedures (shared by all connections).</summary>
Public Class Server
    Public Shared DataFolder As String, ScriptFolder As String
    Private Shared ReadOnly Gate As New Object()
    Private Shared ReadOnly Catalogs As New Dictionary(Of String, Dictionary(Of String, List(Of ColumnDef)))(StringComparer.OrdinalIgnoreCase)
    Private Shared ReadOnly ProcCache As New Dictionary(Of String, Dictionary(Of String, ProcDef))(StringComparer.OrdinalIgnoreCase)

    Public Shared Function DbNames() As List(Of String)
        Return Directory.GetFiles(DataFolder, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).OrderBy(Function(n) n).ToList()
    End Function

    Private Shared Function DbPath(name As String) As String
        Return Path.Combine(DataFolder, name & ".db")
    End Function

    ''' <summary>The database's name as its file has it; creates it from its script when the file does not exist.</summary>
    Public Shared Function FindDb(name As String) As String
        SyncLock Gate
            Dim found = DbNames().FirstOrDefault(Function(n) n.Equals(name, StringComparison.OrdinalIgnoreCase))
            If found IsNot Nothing Then Return found
            Dim script = If(Directory.Exists(ScriptFolder), Directory.GetFiles(ScriptFolder, "*.sql").FirstOrDefault(
                Function(f) Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase)), Nothing)
            If script Is Nothing Then Throw New TSqlError("Cannot open database """ & name & """ requested by the login. The login failed.", 4060)
            name = Path.GetFileNameWithoutExtension(script)
            Dim e As New Engine(name, create:=True)
            Dim batches = RegularExpressions.Regex.Split(File.ReadAllText(script), "^\s*GO\s*$", RegularExpressions.RegexOptions.Multiline Or RegularExpressions.RegexOptions.IgnoreCase)
            For b = 0 To batches.Length - 1
                Try
                    e.RunBatch(batches(b), New Scope())
                Catch ex As Exception
                    Console.Error.WriteLine("{0}.sql batch {1}: {2}{3}   in: {4}", name, b + 1, Engine.Message(ex), vbLf, batches(b).Trim().Split(ChrW(10))(0))
                End Try
            Next
            e.Close()
            Return name
        End SyncLock
    End Function

    ''' <summary>Opens a database file with the other databases of the folder attached under their names.</summary>
    Public Shared Function Open(name As String) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & DbPath(name) & ";Version=3;Journal Mode=WAL;Default Timeout=30")
        c.Open()
        Exec(c, "PRAGMA busy_timeout=30000")
        Exec(c, "CREATE TABLE IF NOT EXISTS _tsql_columns(tbl TEXT COLLATE NOCASE, col TEXT COLLATE NOCASE, type TEXT, nullable INT, ident INT, pk INT, ord INT);" &
                "CREATE TABLE IF NOT EXISTS _tsql_procs(name TEXT PRIMARY KEY COLLATE NOCASE, body TEXT)")
        For Each other In DbNames()
            If Not other.Equals(name, StringComparison.OrdinalIgnoreCase) Then Exec(c, "ATTACH DATABASE '" & DbPath(other).Replace("'", "''") & "' AS [" & other & "]")
        Next
        Return c
    End Function

    Public Shared Sub Exec(c As SqliteConnection, sql As String, ParamArray args As Object())
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            For i = 0 To args.Length - 1
                cmd.Parameters.Add(New SqliteParameter("@a" & i, args(i)))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Catalog(db As String) As Dictionary(Of String, List(Of ColumnDef))
        SyncLock Gate
            Dim cat As Dictionary(Of String, List(Of ColumnDef)) = Nothing
            If Catalogs.TryGetValue(db, cat) Then Return cat
            cat = New Dictionary(Of String, List(Of ColumnDef))(StringComparer.OrdinalIgnoreCase)
            Using c As New SqliteConnection("Data Source=" & DbPath(db) & ";Version=3;Journal Mode=WAL"), cmd = c.CreateCommand()
                c.Open()
                cmd.CommandText = "SELECT tbl, col, type, nullable, ident, pk FROM _tsql_columns ORDER BY tbl, ord"
                Try
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            Dim cd As New ColumnDef With {.Table = r.GetString(0), .Name = r.GetString(1), .Type = SqlType.Parse(r.GetString(2)),
                                .Nullable = r.GetInt64(3) <> 0, .Identity = r.GetInt64(4) <> 0, .Key = r.GetInt64(5) <> 0}
                            If Not cat.ContainsKey(cd.Table) Then cat(cd.Table) = New List(Of ColumnDef)
                            cat(cd.Table).Add(cd)
                        End While
                    End Using
                Catch ex As SqliteException
                End Try
            End Using
            Catalogs(db) = cat
            Return cat
        End SyncLock
    End Function

    Public Shared Function Columns(db As String, table As String) As List(Of ColumnDef)
        Dim l As List(Of ColumnDef) = Nothing
        Catalog(db).TryGetValue(table, l)
        Return l
    End Function

    Public Shared Function AllColumns(db As String) As IEnumerable(Of ColumnDef)
        SyncLock Gate
            Return Catalog(db).Values.SelectMany(Function(l) l).ToList()
        End SyncLock
    End Function

    Public Shared Sub SetColumns(c As SqliteConnection, db As String, table As String, cols As List(Of ColumnDef))
        Exec(c, "DELETE FROM _tsql_columns WHERE tbl = @a0", table)
        If cols IsNot Nothing Then
            For i = 0 To cols.Count - 1
                Exec(c, "INSERT INTO _tsql_columns VALUES (@a0, @a1, @a2, @a3, @a4, @a5, @a6)", table, cols(i).Name, cols(i).Type.ToString(),
                     If(cols(i).Nullable, 1, 0), If(cols(i).Identity, 1, 0), If(cols(i).Key, 1, 0), i)
            Next
        End If
        SyncLock Gate
            If cols Is Nothing Then Catalog(db).Remove(table) Else Catalog(db)(table) = cols
        End SyncLock
    End Sub

    Public Shared Function GetProc(c As SqliteConnection, schema As String, db As String, name As String) As ProcDef
        SyncLock Gate
            Dim procs As Dictionary(Of String, ProcDef) = Nothing
            If Not ProcCache.TryGetValue(db, procs) Then
                procs = New Dictionary(Of String, ProcDef)(StringComparer.OrdinalIgnoreCase)
                ProcCache(db) = procs
            End If
            Dim p As ProcDef = Nothing
            If procs.TryGetValue(name, p) Then Return p
            Using cmd = c.CreateCommand()
                cmd.CommandText = "SELECT body FROM [" & schema & "]._tsql_procs WHERE name = @a0"
                cmd.Parameters.Add(New SqliteParameter("@a0", name))
                Dim body = cmd.ExecuteScalar()
                If IsNull(body) Then Return Nothing
                p = ProcDef.Parse(CStr(body))
            End Using
            procs(name) = p
            Return p
        End SyncLock
    End Function

    Public Shared Sub SaveProc(c As SqliteConnection, db As String, name As String, body As String)
        If body Is Nothing Then
            Exec(c, "DELETE FROM _tsql_procs WHERE name = @a0", name)
        Else
            Exec(c, "INSERT OR REPLACE INTO _tsql_procs VALUES (@a0, @a1)", name, body)
        End If
        SyncLock Gate
            If ProcCache.ContainsKey(db) Then ProcCache(db).Remove(name)
        End SyncLock
    End Sub
End Class

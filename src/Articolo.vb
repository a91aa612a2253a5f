Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
''' <summary>
''' LINQ to SQL entity for one row of dbo.Articolo. It implements INotifyPropertyChanging so the
''' DataContext can start tracking an object on its first change, instead of copying every loaded
''' row up front. No member is marked IsVersion, and most columns keep the default UpdateCheck. So
''' an UPDATE or DELETE compares each such column with the value loaded, and a row changed by
''' someone else in between raises a change conflict on SubmitChanges. Only the Text columns are
''' left out of that comparison.
''' </summary>
<Table(Name:="dbo.Articolo")> _
Public Class Articolo
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    #Region "Private fields for all columns"
    ''' <summary>
    ''' Each field here is the Storage target of one column. LINQ to SQL reads and writes these
    ''' fields by name, bypassing the properties. Renaming a field without updating its Storage
    ''' string breaks the mapping at run time, not at compile time.
    ''' </summary>
    Private _UserIns As String
    ''' <summary>
    ''' DataIns is a DateTime value, not a Nullable, so the concurrency check always compares a
    ''' concrete moment for this column and never needs IS NULL.
    ''' </summary>
    Private _DataIns As DateTime
    Private _UserMod As String
    ''' <summary>
    ''' Nullable(Of DateTime) lets a NULL in DataMod load as an empty value rather than failing or
    ''' turning into DateTime.MinValue, as it would in a plain DateTime field.
    ''' </summary>
    Private _DataMod As Nullable(Of DateTime)
    ''' <summary>
    ''' Long matches the BigInt column. LINQ to SQL writes the generated key into this field after
    ''' an insert, so it holds 0 on a new object until SubmitChanges has run.
    ''' </summary>
    Private _ID As Long
    ''' <summary>
    ''' Backs a NOT NULL column. It stays Nothing on a new object until assigned, and an insert with
    ''' it still Nothing is rejected.
    ''' </summary>
    Private _Stato As String
    ''' <summary>
    ''' Backs the other required NVarChar column besides UserIns and Stato. Like them, it starts as
    ''' Nothing on a new Articolo.
    ''' </summary>
    Private _ChiaveArticolo As String
    ''' <summary>
    ''' One string field per generic column, _A001 through _A248, 248 in all. Each number pairs a
    ''' field with the property and Storage string of the same number, so _A001 belongs only to
    ''' A001.
    ''' </summary>
    Private _A001 As String
    Private _A002 As String
    Private _A003 As String
    Private _A004 As String
    Private _A005 As String
    Private _A006 As String
    Private _A007 As String
    Private _A008 As String
    Private _A009 As String
    Private _A010 As String
    Private _A011 As String
    Private _A012 As String
    Private _A013 As String
    Private _A014 As String
    Private _A015 As String
    Private _A016 As String
    Private _A017 As String
    Private _A018 As String
    Private _A019 As String
    Private _A020 As String
    Private _A021 As String
    Private _A022 As String
    Private _A023 As String
    Private _A024 As String
    Private _A025 As String
    Private _A026 As String
    Private _A027 As String
    Private _A028 As String
    Private _A029 As String
    Private _A030 As String
    Private _A031 As String
    Private _A032 As String
    Private _A033 As String
    Private _A034 As String
    Private _A035 As String
    Private _A036 As String
    Private _A037 As String
    Private _A038 As String
    Private _A039 As String
    Private _A040 As String
    Private _A041 As String
    Private _A042 As String
    Private _A043 As String
    Private _A044 As String
    Private _A045 As String
    Private _A046 As String
    Private _A047 As String
    Private _A048 As String
    Private _A049 As String
    Private _A050 As String
    Private _A051 As String
    Private _A052 As String
    Private _A053 As String
    Private _A054 As String
    Private _A055 As String
    Private _A056 As String
    Private _A057 As String
    Private _A058 As String
    Private _A059 As String
    Private _A060 As String
    Private _A061 As String
    Private _A062 As String
    Private _A063 As String
    Private _A064 As String
    Private _A065 As String
    Private _A066 As String
    Private _A067 As String
    Private _A068 As String
    Private _A069 As String
    Private _A070 As String
    Private _A071 As String
    Private _A072 As String
    Private _A073 As String
    Private _A074 As String
    Private _A075 As String
    Private _A076 As String
    Private _A077 As String
    Private _A078 As String
    Private _A079 As String
    Private _A080 As String
    Private _A081 As String
    Private _A082 As String
    Private _A083 As String
    Private _A084 As String
    Private _A085 As String
    Private _A086 As String
    Private _A087 As String
    Private _A088 As String
    Private _A089 As String
    Private _A090 As String
    Private _A091 As String
    Private _A092 As String
    Private _A093 As String
    Private _A094 As String
    Private _A095 As String
    Private _A096 As String
    Private _A097 As String
    Private _A098 As String
    Private _A099 As String
    Private _A100 As String
    Private _A101 As String
    Private _A102 As String
    Private _A103 As String
    Private _A104 As String
    Private _A105 As String
    Private _A106 As String
    Private _A107 As String
    Private _A108 As String
    Private _A109 As String
    Private _A110 As String
    Private _A111 As String
    Private _A112 As String
    Private _A113 As String
    Private _A114 As String
    Private _A115 As String
    Private _A116 As String
    Private _A117 As String
    Private _A118 As String
    Private _A119 As String
    Private _A120 As String
    Private _A121 As String
    Private _A122 As String
    Private _A123 As String
    Private _A124 As String
    Private _A125 As String
    Private _A126 As String
    Private _A127 As String
    Private _A128 As String
    Private _A129 As String
    Private _A130 As String
    Private _A131 As String
    Private _A132 As String
    Private _A133 As String
    Private _A134 As String
    Private _A135 As String
    Private _A136 As String
    Private _A137 As String
    Private _A138 As String
    Private _A139 As String
    Private _A140 As String
    Private _A141 As String
    Private _A142 As String
    Private _A143 As String
    Private _A144 As String
    Private _A145 As String
    Private _A146 As String
    Private _A147 As String
    Private _A148 As String
    Private _A149 As String
    Private _A150 As String
    Private _A151 As String
    Private _A152 As String
    Private _A153 As String
    Private _A154 As String
    Private _A155 As String
    Private _A156 As String
    Private _A157 As String
    Private _A158 As String
    Private _A159 As String
    Private _A160 As String
    Private _A161 As String
    Private _A162 As String
    Private _A163 As String
    Private _A164 As String
    Private _A165 As String
    Private _A166 As String
    Private _A167 As String
    Private _A168 As String
    Private _A169 As String
    Private _A170 As String
    Private _A171 As String
    Private _A172 As String
    Private _A173 As String
    Private _A174 As String
    Private _A175 As String
    Private _A176 As String
    Private _A177 As String
    Private _A178 As String
    Private _A179 As String
    Private _A180 As String
    Private _A181 As String
    Private _A182 As String
    Private _A183 As String
    Private _A184 As String
    Private _A185 As String
    Private _A186 As String
    Private _A187 As String
    Private _A188 As String
    Private _A189 As String
    Private _A190 As String
    Private _A191 As String
    Private _A192 As String
    Private _A193 As String
    Private _A194 As String
    Private _A195 As String
    Private _A196 As String
    Private _A197 As String
    Private _A198 As String
    Private _A199 As String
    Private _A200 As String
    Private _A201 As String
    Private _A202 As String
    Private _A203 As String
    Private _A204 As String
    Private _A205 As String
    Private _A206 As String
    Private _A207 As String
    Private _A208 As String
    Private _A209 As String
    Private _A210 As String
    Private _A211 As String
    Private _A212 As String
    Private _A213 As String
    Private _A214 As String
    Private _A215 As String
    Private _A216 As String
    Private _A217 As String
    Private _A218 As String
    Private _A219 As String
    Private _A220 As String
    Private _A221 As String
    Private _A222 As String
    Private _A223 As String
    Private _A224 As String
    Private _A225 As String
    Private _A226 As String
    Private _A227 As String
    Private _A228 As String
    Private _A229 As String
    Private _A230 As String
    Private _A231 As String
    Private _A232 As String
    Private _A233 As String
    Private _A234 As String
    Private _A235 As String
    Private _A236 As String
    Private _A237 As String
    Private _A238 As String
    Private _A239 As String
    Private _A240 As String
    Private _A241 As String
    Private _A242 As String
    Private _A243 As String
    Private _A244 As String
    Private _A245 As String
    Private _A246 As String
    Private _A247 As String
    Private _A248 As String
    ''' <summary>
    ''' Nullable(Of Integer) carries NULL from the Int column as an empty value. A plain Integer
    ''' could not represent it.
    ''' </summary>
    Private _StatoArticolo As Nullable(Of Integer)
    ''' <summary>
    ''' Boolean starts as False on a new Articolo, because the constructor assigns nothing.
    ''' </summary>
    Private _Speciale As Boolean
    Private _CodiceBase As String
    ''' <summary>
    ''' Plain text field. No association or object reference stands behind it in this class.
    ''' </summary>
    Private _ArticoloPadre As String
    ''' <summary>
    ''' One instance serves every Articolo and every property, so a changing notification allocates
    ''' nothing. It carries no property name. A handler that filters on the name cannot tell which
    ''' column is about to change; only the later PropertyChanged names it.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    #End Region
    ''' <summary>
    ''' Must stay public and parameterless. LINQ to SQL builds each row through this constructor,
    ''' then writes the mapped private fields directly (see Storage). Setters and change events do
    ''' not run while a row is loaded.
    ''' </summary>
    Public Sub New()
    End Sub
    #Region "Database Columns"
    ''' <summary>
    ''' Storage names the private field LINQ to SQL uses directly. CanBeNull:=False together with
    ''' NOT NULL means an insert or update with Nothing here is rejected. The 150-character limit is
    ''' not checked in this class; a longer value fails only when SQL Server receives it.
    ''' </summary>
    <Column(Storage:="_UserIns", DbType:="NVarChar(150) NOT NULL", CanBeNull:=False)> _
    Public Property UserIns() As String
        Get
            ' The getter returns the field unchanged. On a loaded row it is never Nothing, because
            ' the column is NOT NULL, but on a new Articolo it reads Nothing until assigned.
            Return Me._UserIns
        End Get
        Set(ByVal value As String)
            ' The comparison stops a repeated assignment of the same value from raising events or
            ' marking the row as changed, so no UPDATE is generated for it. String.Equals is
            ' ordinal and case-sensitive. "abc" to "ABC" counts as a change, and so does Nothing
            ' to "" or "" to Nothing.
            If (String.Equals(Me._UserIns, value) = False) Then
                ' Raise the changing notification before the field is overwritten, never after.
                ' LINQ to SQL takes its snapshot of the original values when it receives
                ' PropertyChanging. If the field is assigned first, the snapshot already holds the
                ' new value, and SubmitChanges finds nothing to update. Every setter in this class
                ' depends on this order.
                Me.SendPropertyChanging()
                Me._UserIns = value
                ' The name passed here must match the property name exactly. Listeners such as
                ' data binding match on this string, and the compiler does not check it.
                Me.SendPropertyChanged("UserIns")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime is a value type, so this column can never be Nothing. A new Articolo holds
    ''' DateTime.MinValue, which is earlier than anything the SQL DateTime type accepts. An insert
    ''' fails unless DataIns has been set.
    ''' </summary>
    <Column(Storage:="_DataIns", DbType:="DateTime NOT NULL")> _
    Public Property DataIns() As DateTime
        Get
            Return Me._DataIns
        End Get
        Set(ByVal value As DateTime)
            ' Date.Compare compares ticks only and ignores Kind. A Local and a Utc value with
            ' equal ticks count as unchanged. The SQL DateTime type keeps only about a
            ' three-hundredth of a second. A value with finer ticks comes back rounded after a
            ' reload, and setting the original in-memory value again then counts as a change.
            If (Date.Compare(Me._DataIns, value) <> 0) Then
                Me.SendPropertyChanging()
                Me._DataIns = value
                Me.SendPropertyChanged("DataIns")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No CanBeNull is given and the column allows NULL, so Nothing is accepted and stored as NULL.
    ''' </summary>
    <Column(Storage:="_UserMod", DbType:="NVarChar(150)")> _
    Public Property UserMod() As String
        Get
            ' Returns Nothing when the column held NULL, so callers must test for Nothing before
            ' calling string methods on it.
            Return Me._UserMod
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side without throwing. Nothing to
            ' "x" is a change, and Nothing to Nothing is not, so no event is raised for it.
            If (String.Equals(Me._UserMod, value) = False) Then
                Me.SendPropertyChanging()
                Me._UserMod = value
                Me.SendPropertyChanged("UserMod")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable column; Nothing is stored as NULL.
    ''' </summary>
    <Column(Storage:="_DataMod", DbType:="DateTime")> _
    Public Property DataMod() As Nullable(Of DateTime)
        Get
            ' Returns an empty Nullable when the column is NULL. Reading .Value on that result
            ' throws InvalidOperationException, so callers should check HasValue first.
            Return Me._DataMod
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Nullable.Equals treats two empty values as equal and an empty value and a set value
            ' as different. It never throws on an empty value, so clearing or first setting
            ' DataMod always raises the events.
            If (Me._DataMod.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DataMod = value
                Me.SendPropertyChanged("DataMod")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Identity primary key. IsDbGenerated keeps ID out of the INSERT statement. AutoSync.OnInsert
    ''' reads the value SQL Server generated back into _ID after the insert, so a new Articolo reads
    ''' 0 until SubmitChanges has run. Changing the key of an entity the DataContext already tracks
    ''' makes SubmitChanges throw, because LINQ to SQL does not allow an object's identity to
    ''' change.
    ''' </summary>
    <Column(Storage:="_ID", DbType:="BigInt NOT NULL IDENTITY", AutoSync:=AutoSync.OnInsert, IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property ID() As Long
        Get
            ' Reads 0 on an Articolo that has not yet been inserted. After SubmitChanges inserts
            ' it, the same object returns the key that SQL Server generated.
            Return Me._ID
        End Get
        Set(ByVal value As Long)
            ' Compares the two Long values directly; any difference, including from 0 on a new
            ' object, counts as a change.
            If ((Me._ID = value)  _
                        = False) Then
                Me.SendPropertyChanging()
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Required column, just like UserIns. Nothing here makes the insert or update fail.
    ''' </summary>
    <Column(Storage:="_Stato", DbType:="NVarChar(150) NOT NULL", CanBeNull:=False)> _
    Public Property Stato() As String
        Get
            ' The getter has no fallback. A new Articolo returns Nothing here until Stato is
            ' assigned, even though the column can never hold NULL.
            Return Me._Stato
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Stato, value) = False) Then
                Me.SendPropertyChanging()
                Me._Stato = value
                Me.SendPropertyChanged("Stato")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Required column. Its uniqueness is not enforced in this class.
    ''' </summary>
    <Column(Storage:="_ChiaveArticolo", DbType:="NVarChar(150) NOT NULL", CanBeNull:=False)> _
    Public Property ChiaveArticolo() As String
        Get
            ' Returns the key text exactly as stored, with no trimming. " K1" and "K1" are
            ' therefore different values to any caller that compares them.
            Return Me._ChiaveArticolo
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ChiaveArticolo, value) = False) Then
                Me.SendPropertyChanging()
                Me._ChiaveArticolo = value
                Me.SendPropertyChanged("ChiaveArticolo")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A001 to A248 are generic columns that share one setter pattern. Most are nullable
    ''' NVarChar(150). The exceptions are A120 and A220, which are NVarChar(255), and the Text pairs
    ''' A041/A042, A082/A083, A123/A124, A164/A165, A205/A206 and A246/A247. Nothing assigns a value
    ''' to these on creation, so each starts as Nothing and is stored as NULL unless set.
    ''' </summary>
    <Column(Storage:="_A001", DbType:="NVarChar(150)")> _
    Public Property A001() As String
        Get
            ' LINQ to SQL reads and writes _A001 directly through Storage, so logic added to this
            ' getter would change what callers see but not what is loaded or saved.
            Return Me._A001
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A001, value) = False) Then
                Me.SendPropertyChanging()
                Me._A001 = value
                Me.SendPropertyChanged("A001")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A002 takes part in the concurrency check. Its loaded value is compared in the WHERE of each
    ''' UPDATE and DELETE of the row, so a concurrent edit of A002 alone makes SubmitChanges report
    ''' a conflict.
    ''' </summary>
    <Column(Storage:="_A002", DbType:="NVarChar(150)")> _
    Public Property A002() As String
        Get
            Return Me._A002
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A002, value) = False) Then
                Me.SendPropertyChanging()
                Me._A002 = value
                Me.SendPropertyChanged("A002")
            End If
        End Set
    End Property
    ''' <summary>
    ''' If A003 was loaded as NULL, the concurrency check tests it with IS NULL. A row where another
    ''' user has since filled A003 then no longer matches, and the update conflicts.
    ''' </summary>
    <Column(Storage:="_A003", DbType:="NVarChar(150)")> _
    Public Property A003() As String
        Get
            Return Me._A003
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A003, value) = False) Then
                Me.SendPropertyChanging()
                Me._A003 = value
                Me.SendPropertyChanged("A003")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A 200-character value passes this setter unchanged. SQL Server rejects it only when
    ''' SubmitChanges sends it, because NVarChar(150) holds at most 150 characters.
    ''' </summary>
    <Column(Storage:="_A004", DbType:="NVarChar(150)")> _
    Public Property A004() As String
        Get
            Return Me._A004
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A004, value) = False) Then
                Me.SendPropertyChanging()
                Me._A004 = value
                Me.SendPropertyChanged("A004")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting A005 from "abc" to "ABC" raises both events and puts A005 in the UPDATE, because
    ''' String.Equals is ordinal. Setting "ABC" a second time raises nothing.
    ''' </summary>
    <Column(Storage:="_A005", DbType:="NVarChar(150)")> _
    Public Property A005() As String
        Get
            Return Me._A005
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A005, value) = False) Then
                Me.SendPropertyChanging()
                Me._A005 = value
                Me.SendPropertyChanged("A005")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and "" are different values here. Assigning "" to an A006 loaded as NULL counts as a
    ''' change and writes an empty string, not NULL.
    ''' </summary>
    <Column(Storage:="_A006", DbType:="NVarChar(150)")> _
    Public Property A006() As String
        Get
            Return Me._A006
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A006, value) = False) Then
                Me.SendPropertyChanging()
                Me._A006 = value
                Me.SendPropertyChanged("A006")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Column attribute gives no Name, so the mapped column name is the property name, and
    ''' dbo.Articolo must have a column called A007.
    ''' </summary>
    <Column(Storage:="_A007", DbType:="NVarChar(150)")> _
    Public Property A007() As String
        Get
            Return Me._A007
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A007, value) = False) Then
                Me.SendPropertyChanging()
                Me._A007 = value
                Me.SendPropertyChanged("A007")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A new Articolo sends A008 in its INSERT even when the property was never set. The field is
    ''' then Nothing, so the row gets NULL rather than any default the table defines.
    ''' </summary>
    <Column(Storage:="_A008", DbType:="NVarChar(150)")> _
    Public Property A008() As String
        Get
            Return Me._A008
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A008, value) = False) Then
                Me.SendPropertyChanging()
                Me._A008 = value
                Me.SendPropertyChanged("A008")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "X" and "X " differ for String.Equals, so adding a trailing space marks A009 as changed and
    ''' sends an UPDATE, even though the "=" of SQL Server ignores trailing spaces.
    ''' </summary>
    <Column(Storage:="_A009", DbType:="NVarChar(150)")> _
    Public Property A009() As String
        Get
            Return Me._A009
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A009, value) = False) Then
                Me.SendPropertyChanging()
                Me._A009 = value
                Me.SendPropertyChanged("A009")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the field as loaded, with no trimming or default. A NULL column reads as
    ''' Nothing, so callers must check before calling string methods on A010.
    ''' </summary>
    <Column(Storage:="_A010", DbType:="NVarChar(150)")> _
    Public Property A010() As String
        Get
            Return Me._A010
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A010, value) = False) Then
                Me.SendPropertyChanging()
                Me._A010 = value
                Me.SendPropertyChanged("A010")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A011 gets a SET in the UPDATE only when it really differs. LINQ to SQL writes just the
    ''' modified columns, so the untouched generic columns are not rewritten.
    ''' </summary>
    <Column(Storage:="_A011", DbType:="NVarChar(150)")> _
    Public Property A011() As String
        Get
            Return Me._A011
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A011, value) = False) Then
                Me.SendPropertyChanging()
                Me._A011 = value
                Me.SendPropertyChanged("A011")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A handler on PropertyChanged for "A012" runs after the field has been written, so reading
    ''' A012 inside that handler already returns the new value.
    ''' </summary>
    <Column(Storage:="_A012", DbType:="NVarChar(150)")> _
    Public Property A012() As String
        Get
            Return Me._A012
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A012, value) = False) Then
                Me.SendPropertyChanging()
                Me._A012 = value
                Me.SendPropertyChanged("A012")
            End If
        End Set
    End Property
    ''' <summary>
    ''' On an Articolo not attached to a DataContext, setting A013 still updates the field. The
    ''' events simply have no subscriber, so nothing is tracked until the object is attached or
    ''' queued for insert.
    ''' </summary>
    <Column(Storage:="_A013", DbType:="NVarChar(150)")> _
    Public Property A013() As String
        Get
            Return Me._A013
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A013, value) = False) Then
                Me.SendPropertyChanging()
                Me._A013 = value
                Me.SendPropertyChanged("A013")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The first PropertyChanging of a tracked row makes LINQ to SQL copy all of its columns. If
    ''' A014 is changed second, its original value was already captured by that first copy.
    ''' </summary>
    <Column(Storage:="_A014", DbType:="NVarChar(150)")> _
    Public Property A014() As String
        Get
            Return Me._A014
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A014, value) = False) Then
                Me.SendPropertyChanging()
                Me._A014 = value
                Me.SendPropertyChanged("A014")
            End If
        End Set
    End Property
    ''' <summary>
    ''' NVarChar stores Unicode, so any .NET string of up to 150 characters round-trips through A015
    ''' unchanged. The Text columns of this class do not guarantee this.
    ''' </summary>
    <Column(Storage:="_A015", DbType:="NVarChar(150)")> _
    Public Property A015() As String
        Get
            Return Me._A015
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A015, value) = False) Then
                Me.SendPropertyChanging()
                Me._A015 = value
                Me.SendPropertyChanged("A015")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning A016 the same value it already holds stops at String.Equals and leaves the row
    ''' unmodified. Repeated assignments of an unchanged A016 add nothing to SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A016", DbType:="NVarChar(150)")> _
    Public Property A016() As String
        Get
            Return Me._A016
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A016, value) = False) Then
                Me.SendPropertyChanging()
                Me._A016 = value
                Me.SendPropertyChanged("A016")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A DELETE of this Articolo also compares the loaded A017 in its WHERE. If someone changed
    ''' A017 after the load, the delete affects no row and is reported as a conflict.
    ''' </summary>
    <Column(Storage:="_A017", DbType:="NVarChar(150)")> _
    Public Property A017() As String
        Get
            Return Me._A017
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A017, value) = False) Then
                Me.SendPropertyChanging()
                Me._A017 = value
                Me.SendPropertyChanged("A017")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing A018 to Nothing on a row where it held "x" raises both events, and the UPDATE then
    ''' sets the column to NULL.
    ''' </summary>
    <Column(Storage:="_A018", DbType:="NVarChar(150)")> _
    Public Property A018() As String
        Get
            Return Me._A018
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A018, value) = False) Then
                Me.SendPropertyChanging()
                Me._A018 = value
                Me.SendPropertyChanged("A018")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The precomposed and decomposed forms of the same accented letter are different strings for
    ''' the ordinal String.Equals, so swapping one for the other counts as a change to A019.
    ''' </summary>
    <Column(Storage:="_A019", DbType:="NVarChar(150)")> _
    Public Property A019() As String
        Get
            Return Me._A019
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A019, value) = False) Then
                Me.SendPropertyChanging()
                Me._A019 = value
                Me.SendPropertyChanged("A019")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Exactly 150 characters fit in A020. A 151-character string fails at SubmitChanges with an
    ''' error from SQL Server, not from this setter.
    ''' </summary>
    <Column(Storage:="_A020", DbType:="NVarChar(150)")> _
    Public Property A020() As String
        Get
            Return Me._A020
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A020, value) = False) Then
                Me.SendPropertyChanging()
                Me._A020 = value
                Me.SendPropertyChanged("A020")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A021 is part of the WHERE clause, so its original value is sent with every UPDATE and DELETE
    ''' of the row, including those that leave A021 itself unchanged.
    ''' </summary>
    <Column(Storage:="_A021", DbType:="NVarChar(150)")> _
    Public Property A021() As String
        Get
            Return Me._A021
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A021, value) = False) Then
                Me.SendPropertyChanging()
                Me._A021 = value
                Me.SendPropertyChanged("A021")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Changing A022 twice before SubmitChanges, from "a" to "b" and then to "c", raises two pairs
    ''' of events. Only "c" is written, and the concurrency check still compares "a".
    ''' </summary>
    <Column(Storage:="_A022", DbType:="NVarChar(150)")> _
    Public Property A022() As String
        Get
            Return Me._A022
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A022, value) = False) Then
                Me.SendPropertyChanging()
                Me._A022 = value
                Me.SendPropertyChanged("A022")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning Nothing to an A023 that is already Nothing is no change. The shared String.Equals
    ''' treats two Nothing references as equal and does not throw on them.
    ''' </summary>
    <Column(Storage:="_A023", DbType:="NVarChar(150)")> _
    Public Property A023() As String
        Get
            Return Me._A023
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A023, value) = False) Then
                Me.SendPropertyChanging()
                Me._A023 = value
                Me.SendPropertyChanged("A023")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The column name comes from the property name. Renaming A024 without adding Name:="A024" to
    ''' the attribute would point the mapping at a column that does not exist.
    ''' </summary>
    <Column(Storage:="_A024", DbType:="NVarChar(150)")> _
    Public Property A024() As String
        Get
            Return Me._A024
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A024, value) = False) Then
                Me.SendPropertyChanging()
                Me._A024 = value
                Me.SendPropertyChanged("A024")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No validation runs in this setter. Any string, including one with line breaks or leading
    ''' spaces, is stored in A025 exactly as given if it fits in 150 characters.
    ''' </summary>
    <Column(Storage:="_A025", DbType:="NVarChar(150)")> _
    Public Property A025() As String
        Get
            Return Me._A025
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A025, value) = False) Then
                Me.SendPropertyChanging()
                Me._A025 = value
                Me.SendPropertyChanged("A025")
            End If
        End Set
    End Property
    ''' <summary>
    ''' When two users edit different checked columns of one row, say A026 and A027, the later
    ''' SubmitChanges still conflicts, because its WHERE holds the original A026 that the other user
    ''' has replaced.
    ''' </summary>
    <Column(Storage:="_A026", DbType:="NVarChar(150)")> _
    Public Property A026() As String
        Get
            Return Me._A026
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A026, value) = False) Then
                Me.SendPropertyChanging()
                Me._A026 = value
                Me.SendPropertyChanged("A026")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The INSERT for a new Articolo always includes A027, as NULL while it is Nothing. Leaving it
    ''' unset and assigning Nothing therefore store the same row.
    ''' </summary>
    <Column(Storage:="_A027", DbType:="NVarChar(150)")> _
    Public Property A027() As String
        Get
            Return Me._A027
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A027, value) = False) Then
                Me.SendPropertyChanging()
                Me._A027 = value
                Me.SendPropertyChanged("A027")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A string of spaces assigned to A028 counts as a change from Nothing or "" and is stored as
    ''' given. SQL Server does not turn it into NULL.
    ''' </summary>
    <Column(Storage:="_A028", DbType:="NVarChar(150)")> _
    Public Property A028() As String
        Get
            Return Me._A028
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A028, value) = False) Then
                Me.SendPropertyChanging()
                Me._A028 = value
                Me.SendPropertyChanged("A028")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Changing A029 on a tracked row marks the whole Articolo as modified. The next SubmitChanges
    ''' runs one UPDATE that carries every changed column of the row together.
    ''' </summary>
    <Column(Storage:="_A029", DbType:="NVarChar(150)")> _
    Public Property A029() As String
        Get
            Return Me._A029
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A029, value) = False) Then
                Me.SendPropertyChanging()
                Me._A029 = value
                Me.SendPropertyChanged("A029")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Both events fire synchronously inside the setter. A PropertyChanged handler that throws
    ''' leaves A030 already holding the new value, because the field was written first.
    ''' </summary>
    <Column(Storage:="_A030", DbType:="NVarChar(150)")> _
    Public Property A030() As String
        Get
            Return Me._A030
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A030, value) = False) Then
                Me.SendPropertyChanging()
                Me._A030 = value
                Me.SendPropertyChanged("A030")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A PropertyChanging handler that throws stops the setter before the field is written, so A031
    ''' keeps its old value.
    ''' </summary>
    <Column(Storage:="_A031", DbType:="NVarChar(150)")> _
    Public Property A031() As String
        Get
            Return Me._A031
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A031, value) = False) Then
                Me.SendPropertyChanging()
                Me._A031 = value
                Me.SendPropertyChanged("A031")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The 150-character limit counts UTF-16 code units. Characters outside the Basic Multilingual
    ''' Plane take two units each, so only 75 of them fit in A032.
    ''' </summary>
    <Column(Storage:="_A032", DbType:="NVarChar(150)")> _
    Public Property A032() As String
        Get
            Return Me._A032
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A032, value) = False) Then
                Me.SendPropertyChanging()
                Me._A032 = value
                Me.SendPropertyChanged("A032")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Comparing "Ä" with "ä" gives False in String.Equals, so a case-only edit of A033 is saved
    ''' even when the database collation would treat the two values as equal.
    ''' </summary>
    <Column(Storage:="_A033", DbType:="NVarChar(150)")> _
    Public Property A033() As String
        Get
            Return Me._A033
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A033, value) = False) Then
                Me.SendPropertyChanging()
                Me._A033 = value
                Me.SendPropertyChanged("A033")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing is stored as NULL and "" as an empty string. A query that filters on A034 = "" does
    ''' not return the rows where A034 is NULL.
    ''' </summary>
    <Column(Storage:="_A034", DbType:="NVarChar(150)")> _
    Public Property A034() As String
        Get
            Return Me._A034
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A034, value) = False) Then
                Me.SendPropertyChanging()
                Me._A034 = value
                Me.SendPropertyChanged("A034")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LINQ to SQL uses _A035 through Storage when it loads rows and compares them at submit, so
    ''' logic added to this getter would not affect the SQL it produces.
    ''' </summary>
    <Column(Storage:="_A035", DbType:="NVarChar(150)")> _
    Public Property A035() As String
        Get
            Return Me._A035
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A035, value) = False) Then
                Me.SendPropertyChanging()
                Me._A035 = value
                Me.SendPropertyChanged("A035")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting A036 to "001" when it holds "1" is a change. The comparison is on characters, not on
    ''' any number the text may spell.
    ''' </summary>
    <Column(Storage:="_A036", DbType:="NVarChar(150)")> _
    Public Property A036() As String
        Get
            Return Me._A036
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A036, value) = False) Then
                Me.SendPropertyChanging()
                Me._A036 = value
                Me.SendPropertyChanged("A036")
            End If
        End Set
    End Property
    ''' <summary>
    ''' When a change conflict is raised, none of that UPDATE is applied. The in-memory A037 keeps
    ''' the new value until the caller resolves the conflict or reloads the row.
    ''' </summary>
    <Column(Storage:="_A037", DbType:="NVarChar(150)")> _
    Public Property A037() As String
        Get
            Return Me._A037
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A037, value) = False) Then
                Me.SendPropertyChanging()
                Me._A037 = value
                Me.SendPropertyChanged("A037")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No other member of this class reads A038. Its value matters only to callers and to the SQL
    ''' that LINQ to SQL builds for the row.
    ''' </summary>
    <Column(Storage:="_A038", DbType:="NVarChar(150)")> _
    Public Property A038() As String
        Get
            Return Me._A038
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A038, value) = False) Then
                Me.SendPropertyChanging()
                Me._A038 = value
                Me.SendPropertyChanged("A038")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The DELETE of a row compares the loaded A039 in its WHERE, not a value assigned afterwards,
    ''' so editing A039 before deleting does not change which row state must match.
    ''' </summary>
    <Column(Storage:="_A039", DbType:="NVarChar(150)")> _
    Public Property A039() As String
        Get
            Return Me._A039
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A039, value) = False) Then
                Me.SendPropertyChanging()
                Me._A039 = value
                Me.SendPropertyChanged("A039")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A040 comes just before the Text pair A041 and A042. Unlike them, it stays in the concurrency
    ''' check and keeps the 150-character Unicode limit.
    ''' </summary>
    <Column(Storage:="_A040", DbType:="NVarChar(150)")> _
    Public Property A040() As String
        Get
            Return Me._A040
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A040, value) = False) Then
                Me.SendPropertyChanging()
                Me._A040 = value
                Me.SendPropertyChanged("A040")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column with UpdateCheck.Never. SQL Server cannot compare text values with "=". If this
    ''' column were included in the concurrency WHERE clause, every update and delete of an Articolo
    ''' would fail, so UpdateCheck.Never must stay. As a result, conflicts on this row are detected
    ''' through the other columns only. Text holds non-Unicode data, unlike the NVarChar columns.
    ''' The value has no declared length here.
    ''' </summary>
    <Column(Storage:="_A041", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A041() As String
        Get
            Return Me._A041
        End Get
        Set(ByVal value As String)
            ' The comparison runs over the whole text in memory. Assigning an identical long
            ' string raises nothing, and only a real difference adds A041 to the SET list of the
            ' UPDATE.
            If (String.Equals(Me._A041, value) = False) Then
                Me.SendPropertyChanging()
                Me._A041 = value
                Me.SendPropertyChanged("A041")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column; UpdateCheck.Never is required for the same reason as A041.
    ''' </summary>
    <Column(Storage:="_A042", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A042() As String
        Get
            Return Me._A042
        End Get
        Set(ByVal value As String)
            ' Text keeps data in the code page of the column, so a character that code page lacks
            ' may be read back as "?". Assigning the original string again then counts as a
            ' change.
            If (String.Equals(Me._A042, value) = False) Then
                Me.SendPropertyChanging()
                Me._A042 = value
                Me.SendPropertyChanged("A042")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A043 is compared in the WHERE of each UPDATE and DELETE. Loaded as "p" and changed by
    ''' someone else to "q", the row no longer matches, and SubmitChanges raises a conflict.
    ''' </summary>
    <Column(Storage:="_A043", DbType:="NVarChar(150)")> _
    Public Property A043() As String
        Get
            Return Me._A043
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A043, value) = False) Then
                Me.SendPropertyChanging()
                Me._A043 = value
                Me.SendPropertyChanged("A043")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A044 loaded as NULL is checked with IS NULL at submit. If another user has since stored ""
    ''' there, the row no longer matches, because "" is not NULL.
    ''' </summary>
    <Column(Storage:="_A044", DbType:="NVarChar(150)")> _
    Public Property A044() As String
        Get
            Return Me._A044
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A044, value) = False) Then
                Me.SendPropertyChanging()
                Me._A044 = value
                Me.SendPropertyChanged("A044")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A 160-character value is accepted in memory and fails when SubmitChanges sends it. Callers
    ''' who need an early error must check the length of A045 themselves.
    ''' </summary>
    <Column(Storage:="_A045", DbType:="NVarChar(150)")> _
    Public Property A045() As String
        Get
            Return Me._A045
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A045, value) = False) Then
                Me.SendPropertyChanging()
                Me._A045 = value
                Me.SendPropertyChanged("A045")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "Rossi" and "ROSSI" are different for String.Equals, so switching A046 between them raises
    ''' the events and sends an UPDATE.
    ''' </summary>
    <Column(Storage:="_A046", DbType:="NVarChar(150)")> _
    Public Property A046() As String
        Get
            Return Me._A046
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A046, value) = False) Then
                Me.SendPropertyChanging()
                Me._A046 = value
                Me.SendPropertyChanged("A046")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning "" to an A047 that is Nothing is a change. The UPDATE then writes an empty string
    ''' where NULL was stored before.
    ''' </summary>
    <Column(Storage:="_A047", DbType:="NVarChar(150)")> _
    Public Property A047() As String
        Get
            Return Me._A047
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A047, value) = False) Then
                Me.SendPropertyChanging()
                Me._A047 = value
                Me.SendPropertyChanged("A047")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Without a Name in the attribute, LINQ to SQL maps A048 to a column of the same name.
    ''' Renaming the property alone would break the mapping.
    ''' </summary>
    <Column(Storage:="_A048", DbType:="NVarChar(150)")> _
    Public Property A048() As String
        Get
            Return Me._A048
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A048, value) = False) Then
                Me.SendPropertyChanging()
                Me._A048 = value
                Me.SendPropertyChanged("A048")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A new Articolo inserted without setting A049 sends NULL for it in the INSERT, so a column
    ''' default on A049 is not applied.
    ''' </summary>
    <Column(Storage:="_A049", DbType:="NVarChar(150)")> _
    Public Property A049() As String
        Get
            Return Me._A049
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A049, value) = False) Then
                Me.SendPropertyChanging()
                Me._A049 = value
                Me.SendPropertyChanged("A049")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "A" and "A " are different strings here, so a trailing space makes A050 count as changed,
    ''' although SQL Server compares the two as equal.
    ''' </summary>
    <Column(Storage:="_A050", DbType:="NVarChar(150)")> _
    Public Property A050() As String
        Get
            Return Me._A050
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A050, value) = False) Then
                Me.SendPropertyChanging()
                Me._A050 = value
                Me.SendPropertyChanged("A050")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A NULL column comes back as Nothing, with no substitution, so A051.Length throws
    ''' NullReferenceException on such rows.
    ''' </summary>
    <Column(Storage:="_A051", DbType:="NVarChar(150)")> _
    Public Property A051() As String
        Get
            Return Me._A051
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A051, value) = False) Then
                Me.SendPropertyChanging()
                Me._A051 = value
                Me.SendPropertyChanged("A051")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only changed columns appear in the SET list of the UPDATE. A row where only A052 changed
    ''' gets one SET, while all checked columns still appear in the WHERE.
    ''' </summary>
    <Column(Storage:="_A052", DbType:="NVarChar(150)")> _
    Public Property A052() As String
        Get
            Return Me._A052
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A052, value) = False) Then
                Me.SendPropertyChanging()
                Me._A052 = value
                Me.SendPropertyChanged("A052")
            End If
        End Set
    End Property
    ''' <summary>
    ''' PropertyChanged for "A053" is raised after the write, so a handler that reads A053 already
    ''' sees the value just assigned.
    ''' </summary>
    <Column(Storage:="_A053", DbType:="NVarChar(150)")> _
    Public Property A053() As String
        Get
            Return Me._A053
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A053, value) = False) Then
                Me.SendPropertyChanging()
                Me._A053 = value
                Me.SendPropertyChanged("A053")
            End If
        End Set
    End Property
    ''' <summary>
    ''' On a detached Articolo, changing A054 only updates the field. No DataContext hears of it
    ''' until the object is attached or queued for insert.
    ''' </summary>
    <Column(Storage:="_A054", DbType:="NVarChar(150)")> _
    Public Property A054() As String
        Get
            Return Me._A054
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A054, value) = False) Then
                Me.SendPropertyChanging()
                Me._A054 = value
                Me.SendPropertyChanged("A054")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The snapshot that LINQ to SQL takes on the first PropertyChanging covers every column. A
    ''' later change to A055 relies on that copy for its original value.
    ''' </summary>
    <Column(Storage:="_A055", DbType:="NVarChar(150)")> _
    Public Property A055() As String
        Get
            Return Me._A055
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A055, value) = False) Then
                Me.SendPropertyChanging()
                Me._A055 = value
                Me.SendPropertyChanged("A055")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A055 and A056 are NVarChar, so text in any script is kept exactly. This differs from the
    ''' Text columns, whose code page can lose characters.
    ''' </summary>
    <Column(Storage:="_A056", DbType:="NVarChar(150)")> _
    Public Property A056() As String
        Get
            Return Me._A056
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A056, value) = False) Then
                Me.SendPropertyChanging()
                Me._A056 = value
                Me.SendPropertyChanged("A056")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The same value assigned again stops at String.Equals. A056 then raises nothing and adds
    ''' nothing to SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A057", DbType:="NVarChar(150)")> _
    Public Property A057() As String
        Get
            Return Me._A057
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A057, value) = False) Then
                Me.SendPropertyChanging()
                Me._A057 = value
                Me.SendPropertyChanged("A057")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Deleting this row compares the loaded A058. A concurrent edit of A058 makes the DELETE match
    ''' no row and be reported as a conflict.
    ''' </summary>
    <Column(Storage:="_A058", DbType:="NVarChar(150)")> _
    Public Property A058() As String
        Get
            Return Me._A058
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A058, value) = False) Then
                Me.SendPropertyChanging()
                Me._A058 = value
                Me.SendPropertyChanged("A058")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting A059 from "x" to Nothing raises both events and stores NULL at the next
    ''' SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A059", DbType:="NVarChar(150)")> _
    Public Property A059() As String
        Get
            Return Me._A059
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A059, value) = False) Then
                Me.SendPropertyChanging()
                Me._A059 = value
                Me.SendPropertyChanged("A059")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The ordinal comparison sees two Unicode spellings of one accented letter as different, so
    ''' switching between them marks A060 changed.
    ''' </summary>
    <Column(Storage:="_A060", DbType:="NVarChar(150)")> _
    Public Property A060() As String
        Get
            Return Me._A060
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A060, value) = False) Then
                Me.SendPropertyChanging()
                Me._A060 = value
                Me.SendPropertyChanged("A060")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A value of exactly 150 characters fits in A061, while 151 characters fail only inside
    ''' SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A061", DbType:="NVarChar(150)")> _
    Public Property A061() As String
        Get
            Return Me._A061
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A061, value) = False) Then
                Me.SendPropertyChanging()
                Me._A061 = value
                Me.SendPropertyChanged("A061")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The original value of A062 travels in every UPDATE and DELETE of the row as part of the
    ''' concurrency WHERE, even when A062 is not being changed.
    ''' </summary>
    <Column(Storage:="_A062", DbType:="NVarChar(150)")> _
    Public Property A062() As String
        Get
            Return Me._A062
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A062, value) = False) Then
                Me.SendPropertyChanging()
                Me._A062 = value
                Me.SendPropertyChanged("A062")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Three assignments of A063 before one SubmitChanges, "1", "2" and then "3", write only "3",
    ''' and the check still compares the value first loaded.
    ''' </summary>
    <Column(Storage:="_A063", DbType:="NVarChar(150)")> _
    Public Property A063() As String
        Get
            Return Me._A063
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A063, value) = False) Then
                Me.SendPropertyChanging()
                Me._A063 = value
                Me.SendPropertyChanged("A063")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing to Nothing is no change for A064. String.Equals returns True and the setter does
    ''' nothing.
    ''' </summary>
    <Column(Storage:="_A064", DbType:="NVarChar(150)")> _
    Public Property A064() As String
        Get
            Return Me._A064
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A064, value) = False) Then
                Me.SendPropertyChanging()
                Me._A064 = value
                Me.SendPropertyChanged("A064")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The mapped column name is taken from A065 itself. A column renamed in the database needs
    ''' Name:= added to this attribute.
    ''' </summary>
    <Column(Storage:="_A065", DbType:="NVarChar(150)")> _
    Public Property A065() As String
        Get
            Return Me._A065
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A065, value) = False) Then
                Me.SendPropertyChanging()
                Me._A065 = value
                Me.SendPropertyChanged("A065")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No validation applies to A066. Tabs, line breaks and leading spaces are all stored as given,
    ''' within the 150-character limit.
    ''' </summary>
    <Column(Storage:="_A066", DbType:="NVarChar(150)")> _
    Public Property A066() As String
        Get
            Return Me._A066
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A066, value) = False) Then
                Me.SendPropertyChanging()
                Me._A066 = value
                Me.SendPropertyChanged("A066")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Two users changing A067 and A068 of the same row still collide. The later UPDATE checks the
    ''' original values of both columns and finds one replaced.
    ''' </summary>
    <Column(Storage:="_A067", DbType:="NVarChar(150)")> _
    Public Property A067() As String
        Get
            Return Me._A067
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A067, value) = False) Then
                Me.SendPropertyChanging()
                Me._A067 = value
                Me.SendPropertyChanged("A067")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An unset A068 is NULL in the INSERT, which is the same as assigning Nothing before the
    ''' insert.
    ''' </summary>
    <Column(Storage:="_A068", DbType:="NVarChar(150)")> _
    Public Property A068() As String
        Get
            Return Me._A068
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A068, value) = False) Then
                Me.SendPropertyChanging()
                Me._A068 = value
                Me.SendPropertyChanged("A068")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Spaces only, such as "   ", are stored in A069 as given and differ from both "" and Nothing
    ''' in the setter comparison.
    ''' </summary>
    <Column(Storage:="_A069", DbType:="NVarChar(150)")> _
    Public Property A069() As String
        Get
            Return Me._A069
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A069, value) = False) Then
                Me.SendPropertyChanging()
                Me._A069 = value
                Me.SendPropertyChanged("A069")
            End If
        End Set
    End Property
    ''' <summary>
    ''' One change to A070 marks the whole entity as modified. Every column changed on the row goes
    ''' out in the same UPDATE.
    ''' </summary>
    <Column(Storage:="_A070", DbType:="NVarChar(150)")> _
    Public Property A070() As String
        Get
            Return Me._A070
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A070, value) = False) Then
                Me.SendPropertyChanging()
                Me._A070 = value
                Me.SendPropertyChanged("A070")
            End If
        End Set
    End Property
    ''' <summary>
    ''' If a PropertyChanged handler throws, A071 has already taken the new value and stays changed.
    ''' </summary>
    <Column(Storage:="_A071", DbType:="NVarChar(150)")> _
    Public Property A071() As String
        Get
            Return Me._A071
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A071, value) = False) Then
                Me.SendPropertyChanging()
                Me._A071 = value
                Me.SendPropertyChanged("A071")
            End If
        End Set
    End Property
    ''' <summary>
    ''' If a PropertyChanging handler throws, A072 is not written and keeps its old value.
    ''' </summary>
    <Column(Storage:="_A072", DbType:="NVarChar(150)")> _
    Public Property A072() As String
        Get
            Return Me._A072
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A072, value) = False) Then
                Me.SendPropertyChanging()
                Me._A072 = value
                Me.SendPropertyChanged("A072")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Characters outside the Basic Multilingual Plane count twice toward the 150-unit limit of
    ''' A073.
    ''' </summary>
    <Column(Storage:="_A073", DbType:="NVarChar(150)")> _
    Public Property A073() As String
        Get
            Return Me._A073
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A073, value) = False) Then
                Me.SendPropertyChanging()
                Me._A073 = value
                Me.SendPropertyChanged("A073")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "é" and "É" differ ordinally, so a case edit of A074 is saved even under a case-insensitive
    ''' collation.
    ''' </summary>
    <Column(Storage:="_A074", DbType:="NVarChar(150)")> _
    Public Property A074() As String
        Get
            Return Me._A074
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A074, value) = False) Then
                Me.SendPropertyChanging()
                Me._A074 = value
                Me.SendPropertyChanged("A074")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A filter on A075 = "" finds rows holding an empty string, not rows where A075 is NULL.
    ''' </summary>
    <Column(Storage:="_A075", DbType:="NVarChar(150)")> _
    Public Property A075() As String
        Get
            Return Me._A075
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A075, value) = False) Then
                Me.SendPropertyChanging()
                Me._A075 = value
                Me.SendPropertyChanged("A075")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Loading and change comparison go through _A076 via Storage, so this getter never takes part
    ''' in the SQL.
    ''' </summary>
    <Column(Storage:="_A076", DbType:="NVarChar(150)")> _
    Public Property A076() As String
        Get
            Return Me._A076
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A076, value) = False) Then
                Me.SendPropertyChanging()
                Me._A076 = value
                Me.SendPropertyChanged("A076")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "007" and "7" are different strings, so changing one to the other is a real change to A077.
    ''' </summary>
    <Column(Storage:="_A077", DbType:="NVarChar(150)")> _
    Public Property A077() As String
        Get
            Return Me._A077
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A077, value) = False) Then
                Me.SendPropertyChanging()
                Me._A077 = value
                Me.SendPropertyChanged("A077")
            End If
        End Set
    End Property
    ''' <summary>
    ''' After a change conflict, the UPDATE is not applied and A078 keeps its in-memory value until
    ''' the caller resolves the conflict or reloads the row.
    ''' </summary>
    <Column(Storage:="_A078", DbType:="NVarChar(150)")> _
    Public Property A078() As String
        Get
            Return Me._A078
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A078, value) = False) Then
                Me.SendPropertyChanging()
                Me._A078 = value
                Me.SendPropertyChanged("A078")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing else in this class reads A079. Its meaning lies entirely with callers and the stored
    ''' row.
    ''' </summary>
    <Column(Storage:="_A079", DbType:="NVarChar(150)")> _
    Public Property A079() As String
        Get
            Return Me._A079
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A079, value) = False) Then
                Me.SendPropertyChanging()
                Me._A079 = value
                Me.SendPropertyChanged("A079")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The DELETE of a row compares the loaded A080, not a value assigned to the property before
    ''' the delete.
    ''' </summary>
    <Column(Storage:="_A080", DbType:="NVarChar(150)")> _
    Public Property A080() As String
        Get
            Return Me._A080
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A080, value) = False) Then
                Me.SendPropertyChanging()
                Me._A080 = value
                Me.SendPropertyChanged("A080")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A081 is the last checked column before the Text pair A082 and A083. It is still part of the
    ''' concurrency WHERE.
    ''' </summary>
    <Column(Storage:="_A081", DbType:="NVarChar(150)")> _
    Public Property A081() As String
        Get
            Return Me._A081
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A081, value) = False) Then
                Me.SendPropertyChanging()
                Me._A081 = value
                Me.SendPropertyChanged("A081")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column. It must keep UpdateCheck.Never, because SQL Server cannot compare text in the
    ''' concurrency WHERE clause.
    ''' </summary>
    <Column(Storage:="_A082", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A082() As String
        Get
            Return Me._A082
        End Get
        Set(ByVal value As String)
            ' Text is not checked for concurrency, so two users who both change A082 are not
            ' stopped by it. The later SubmitChanges overwrites A082 unless some checked column
            ' has also changed.
            If (String.Equals(Me._A082, value) = False) Then
                Me.SendPropertyChanging()
                Me._A082 = value
                Me.SendPropertyChanged("A082")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column; UpdateCheck.Never is required for the same reason as A082.
    ''' </summary>
    <Column(Storage:="_A083", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A083() As String
        Get
            Return Me._A083
        End Get
        Set(ByVal value As String)
            ' The whole text is compared in memory. Assigning an identical value raises nothing,
            ' and a real difference adds A083 to the SET of the UPDATE.
            If (String.Equals(Me._A083, value) = False) Then
                Me.SendPropertyChanging()
                Me._A083 = value
                Me.SendPropertyChanged("A083")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A084 returns to the checked NVarChar(150) pattern. Its loaded value is compared in the WHERE
    ''' of each UPDATE and DELETE.
    ''' </summary>
    <Column(Storage:="_A084", DbType:="NVarChar(150)")> _
    Public Property A084() As String
        Get
            Return Me._A084
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A084, value) = False) Then
                Me.SendPropertyChanging()
                Me._A084 = value
                Me.SendPropertyChanged("A084")
            End If
        End Set
    End Property
    ''' <summary>
    ''' If A085 was NULL at load, the check uses IS NULL, so a value stored there meanwhile by
    ''' another user causes a conflict.
    ''' </summary>
    <Column(Storage:="_A085", DbType:="NVarChar(150)")> _
    Public Property A085() As String
        Get
            Return Me._A085
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A085, value) = False) Then
                Me.SendPropertyChanging()
                Me._A085 = value
                Me.SendPropertyChanged("A085")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An over-long A086, such as 300 characters, is held in memory without complaint and rejected
    ''' by SQL Server at SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A086", DbType:="NVarChar(150)")> _
    Public Property A086() As String
        Get
            Return Me._A086
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A086, value) = False) Then
                Me.SendPropertyChanging()
                Me._A086 = value
                Me.SendPropertyChanged("A086")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "Abc" to "abc" is a change for the ordinal String.Equals, so A087 raises both events and is
    ''' updated.
    ''' </summary>
    <Column(Storage:="_A087", DbType:="NVarChar(150)")> _
    Public Property A087() As String
        Get
            Return Me._A087
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A087, value) = False) Then
                Me.SendPropertyChanging()
                Me._A087 = value
                Me.SendPropertyChanged("A087")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and "" are stored differently. Assigning "" to a NULL A088 writes an empty string.
    ''' </summary>
    <Column(Storage:="_A088", DbType:="NVarChar(150)")> _
    Public Property A088() As String
        Get
            Return Me._A088
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A088, value) = False) Then
                Me.SendPropertyChanging()
                Me._A088 = value
                Me.SendPropertyChanged("A088")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The column name defaults to "A089" because the attribute gives no Name.
    ''' </summary>
    <Column(Storage:="_A089", DbType:="NVarChar(150)")> _
    Public Property A089() As String
        Get
            Return Me._A089
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A089, value) = False) Then
                Me.SendPropertyChanging()
                Me._A089 = value
                Me.SendPropertyChanged("A089")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An INSERT always includes A090, as NULL while it is Nothing, so a table default never fills
    ''' it.
    ''' </summary>
    <Column(Storage:="_A090", DbType:="NVarChar(150)")> _
    Public Property A090() As String
        Get
            Return Me._A090
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A090, value) = False) Then
                Me.SendPropertyChanging()
                Me._A090 = value
                Me.SendPropertyChanged("A090")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A trailing space makes A091 count as changed in memory, although SQL Server's "=" ignores
    ''' trailing spaces.
    ''' </summary>
    <Column(Storage:="_A091", DbType:="NVarChar(150)")> _
    Public Property A091() As String
        Get
            Return Me._A091
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A091, value) = False) Then
                Me.SendPropertyChanging()
                Me._A091 = value
                Me.SendPropertyChanged("A091")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A NULL A092 comes back as Nothing. String members called on it throw unless the caller tests
    ''' first.
    ''' </summary>
    <Column(Storage:="_A092", DbType:="NVarChar(150)")> _
    Public Property A092() As String
        Get
            Return Me._A092
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A092, value) = False) Then
                Me.SendPropertyChanging()
                Me._A092 = value
                Me.SendPropertyChanged("A092")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only A093 enters the SET list when it alone has changed, while every checked column still
    ''' appears in the WHERE.
    ''' </summary>
    <Column(Storage:="_A093", DbType:="NVarChar(150)")> _
    Public Property A093() As String
        Get
            Return Me._A093
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A093, value) = False) Then
                Me.SendPropertyChanging()
                Me._A093 = value
                Me.SendPropertyChanged("A093")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Handlers of PropertyChanged for "A094" see the new value, because the field is written
    ''' before the event.
    ''' </summary>
    <Column(Storage:="_A094", DbType:="NVarChar(150)")> _
    Public Property A094() As String
        Get
            Return Me._A094
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A094, value) = False) Then
                Me.SendPropertyChanging()
                Me._A094 = value
                Me.SendPropertyChanged("A094")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Changes to A095 on an untracked object reach no DataContext, because no handler is attached
    ''' to the events yet.
    ''' </summary>
    <Column(Storage:="_A095", DbType:="NVarChar(150)")> _
    Public Property A095() As String
        Get
            Return Me._A095
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A095, value) = False) Then
                Me.SendPropertyChanging()
                Me._A095 = value
                Me.SendPropertyChanged("A095")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The first PropertyChanging on a tracked row copies every column, so the original value of
    ''' A096 is known even when A096 changes later than other columns.
    ''' </summary>
    <Column(Storage:="_A096", DbType:="NVarChar(150)")> _
    Public Property A096() As String
        Get
            Return Me._A096
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A096, value) = False) Then
                Me.SendPropertyChanging()
                Me._A096 = value
                Me.SendPropertyChanged("A096")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A097 keeps Unicode text exactly, as NVarChar does, within 150 UTF-16 units.
    ''' </summary>
    <Column(Storage:="_A097", DbType:="NVarChar(150)")> _
    Public Property A097() As String
        Get
            Return Me._A097
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A097, value) = False) Then
                Me.SendPropertyChanging()
                Me._A097 = value
                Me.SendPropertyChanged("A097")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Repeating the current value of A098 is filtered out by String.Equals and produces no UPDATE.
    ''' </summary>
    <Column(Storage:="_A098", DbType:="NVarChar(150)")> _
    Public Property A098() As String
        Get
            Return Me._A098
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A098, value) = False) Then
                Me.SendPropertyChanging()
                Me._A098 = value
                Me.SendPropertyChanged("A098")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A DELETE fails as a conflict if A099 was changed by someone else after this row was loaded.
    ''' </summary>
    <Column(Storage:="_A099", DbType:="NVarChar(150)")> _
    Public Property A099() As String
        Get
            Return Me._A099
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A099, value) = False) Then
                Me.SendPropertyChanging()
                Me._A099 = value
                Me.SendPropertyChanged("A099")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing A100 from "z" to Nothing writes NULL at the next SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A100", DbType:="NVarChar(150)")> _
    Public Property A100() As String
        Get
            Return Me._A100
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A100, value) = False) Then
                Me.SendPropertyChanging()
                Me._A100 = value
                Me.SendPropertyChanged("A100")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The ordinal comparison treats differently normalized forms of the same text as different
    ''' values of A101.
    ''' </summary>
    <Column(Storage:="_A101", DbType:="NVarChar(150)")> _
    Public Property A101() As String
        Get
            Return Me._A101
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A101, value) = False) Then
                Me.SendPropertyChanging()
                Me._A101 = value
                Me.SendPropertyChanged("A101")
            End If
        End Set
    End Property
    ''' <summary>
    ''' 150 characters fit in A102. A 151st character is rejected only by SQL Server.
    ''' </summary>
    <Column(Storage:="_A102", DbType:="NVarChar(150)")> _
    Public Property A102() As String
        Get
            Return Me._A102
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A102, value) = False) Then
                Me.SendPropertyChanging()
                Me._A102 = value
                Me.SendPropertyChanged("A102")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The original A103 is sent with every UPDATE and DELETE as part of the WHERE.
    ''' </summary>
    <Column(Storage:="_A103", DbType:="NVarChar(150)")> _
    Public Property A103() As String
        Get
            Return Me._A103
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A103, value) = False) Then
                Me.SendPropertyChanging()
                Me._A103 = value
                Me.SendPropertyChanged("A103")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Editing A104 from "a" to "b" and back to "a" raises the events twice. The concurrency check
    ''' still compares the value loaded.
    ''' </summary>
    <Column(Storage:="_A104", DbType:="NVarChar(150)")> _
    Public Property A104() As String
        Get
            Return Me._A104
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A104, value) = False) Then
                Me.SendPropertyChanging()
                Me._A104 = value
                Me.SendPropertyChanged("A104")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing assigned to an A105 that is already Nothing leaves the row untouched.
    ''' </summary>
    <Column(Storage:="_A105", DbType:="NVarChar(150)")> _
    Public Property A105() As String
        Get
            Return Me._A105
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A105, value) = False) Then
                Me.SendPropertyChanging()
                Me._A105 = value
                Me.SendPropertyChanged("A105")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A106 maps to a column of the same name. A different database name needs Name:= in this
    ''' attribute.
    ''' </summary>
    <Column(Storage:="_A106", DbType:="NVarChar(150)")> _
    Public Property A106() As String
        Get
            Return Me._A106
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A106, value) = False) Then
                Me.SendPropertyChanging()
                Me._A106 = value
                Me.SendPropertyChanged("A106")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A107 stores leading and trailing spaces as given. No trimming happens in this class.
    ''' </summary>
    <Column(Storage:="_A107", DbType:="NVarChar(150)")> _
    Public Property A107() As String
        Get
            Return Me._A107
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A107, value) = False) Then
                Me.SendPropertyChanging()
                Me._A107 = value
                Me.SendPropertyChanged("A107")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Edits to A107 and A108 by different users on one row conflict, because the WHERE checks the
    ''' original values of both columns.
    ''' </summary>
    <Column(Storage:="_A108", DbType:="NVarChar(150)")> _
    Public Property A108() As String
        Get
            Return Me._A108
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A108, value) = False) Then
                Me.SendPropertyChanging()
                Me._A108 = value
                Me.SendPropertyChanged("A108")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A new Articolo inserts NULL into A109 unless the property has been assigned.
    ''' </summary>
    <Column(Storage:="_A109", DbType:="NVarChar(150)")> _
    Public Property A109() As String
        Get
            Return Me._A109
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A109, value) = False) Then
                Me.SendPropertyChanging()
                Me._A109 = value
                Me.SendPropertyChanged("A109")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A blank string such as " " in A110 differs from "" and from Nothing, and is stored as given.
    ''' </summary>
    <Column(Storage:="_A110", DbType:="NVarChar(150)")> _
    Public Property A110() As String
        Get
            Return Me._A110
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A110, value) = False) Then
                Me.SendPropertyChanging()
                Me._A110 = value
                Me.SendPropertyChanged("A110")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A change to A111 alone is enough to mark the row modified and produce one UPDATE at
    ''' SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A111", DbType:="NVarChar(150)")> _
    Public Property A111() As String
        Get
            Return Me._A111
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A111, value) = False) Then
                Me.SendPropertyChanging()
                Me._A111 = value
                Me.SendPropertyChanged("A111")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A PropertyChanged handler that throws leaves A112 holding the new value, because the field
    ''' is already written.
    ''' </summary>
    <Column(Storage:="_A112", DbType:="NVarChar(150)")> _
    Public Property A112() As String
        Get
            Return Me._A112
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A112, value) = False) Then
                Me.SendPropertyChanging()
                Me._A112 = value
                Me.SendPropertyChanged("A112")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A PropertyChanging handler that throws leaves A113 with its old value, because the write has
    ''' not happened yet.
    ''' </summary>
    <Column(Storage:="_A113", DbType:="NVarChar(150)")> _
    Public Property A113() As String
        Get
            Return Me._A113
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A113, value) = False) Then
                Me.SendPropertyChanging()
                Me._A113 = value
                Me.SendPropertyChanged("A113")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Characters that need two UTF-16 units halve how many fit in A114. For example, 75 such
    ''' characters fill all 150 units.
    ''' </summary>
    <Column(Storage:="_A114", DbType:="NVarChar(150)")> _
    Public Property A114() As String
        Get
            Return Me._A114
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A114, value) = False) Then
                Me.SendPropertyChanging()
                Me._A114 = value
                Me.SendPropertyChanged("A114")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A115 treats "K" and "k" as different, so a case fix is sent to the database.
    ''' </summary>
    <Column(Storage:="_A115", DbType:="NVarChar(150)")> _
    Public Property A115() As String
        Get
            Return Me._A115
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A115, value) = False) Then
                Me.SendPropertyChanging()
                Me._A115 = value
                Me.SendPropertyChanged("A115")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Rows with A116 NULL are not matched by a filter on A116 = "", and rows holding "" are not
    ''' matched by a test for NULL.
    ''' </summary>
    <Column(Storage:="_A116", DbType:="NVarChar(150)")> _
    Public Property A116() As String
        Get
            Return Me._A116
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A116, value) = False) Then
                Me.SendPropertyChanging()
                Me._A116 = value
                Me.SendPropertyChanged("A116")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Storage points LINQ to SQL at _A117. Code added to this getter runs only for callers, never
    ''' during load or submit.
    ''' </summary>
    <Column(Storage:="_A117", DbType:="NVarChar(150)")> _
    Public Property A117() As String
        Get
            Return Me._A117
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A117, value) = False) Then
                Me.SendPropertyChanging()
                Me._A117 = value
                Me.SendPropertyChanged("A117")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "01" and "1" differ as text, so replacing one with the other in A118 is a change.
    ''' </summary>
    <Column(Storage:="_A118", DbType:="NVarChar(150)")> _
    Public Property A118() As String
        Get
            Return Me._A118
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A118, value) = False) Then
                Me.SendPropertyChanging()
                Me._A118 = value
                Me.SendPropertyChanged("A118")
            End If
        End Set
    End Property
    ''' <summary>
    ''' After a conflict on this row, A119 keeps the value assigned in memory, because the failed
    ''' UPDATE does not reset it.
    ''' </summary>
    <Column(Storage:="_A119", DbType:="NVarChar(150)")> _
    Public Property A119() As String
        Get
            Return Me._A119
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A119, value) = False) Then
                Me.SendPropertyChanging()
                Me._A119 = value
                Me.SendPropertyChanged("A119")
            End If
        End Set
    End Property
    ''' <summary>
    ''' NVarChar(255), the longer of the two NVarChar widths used among these columns. A value that
    ''' fits here may not fit a 150-character column if copied across.
    ''' </summary>
    <Column(Storage:="_A120", DbType:="NVarChar(255)")> _
    Public Property A120() As String
        Get
            Return Me._A120
        End Get
        Set(ByVal value As String)
            ' A value of 200 characters fits in A120. The same value assigned to a 150-character
            ' column such as A121 passes its setter and fails only at SubmitChanges.
            If (String.Equals(Me._A120, value) = False) Then
                Me.SendPropertyChanging()
                Me._A120 = value
                Me.SendPropertyChanged("A120")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A121 is compared in the concurrency WHERE like the other NVarChar(150) columns. A concurrent
    ''' edit of it makes the UPDATE match no row.
    ''' </summary>
    <Column(Storage:="_A121", DbType:="NVarChar(150)")> _
    Public Property A121() As String
        Get
            Return Me._A121
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A121, value) = False) Then
                Me.SendPropertyChanging()
                Me._A121 = value
                Me.SendPropertyChanged("A121")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A122 loaded as NULL is checked with IS NULL, so filling it from elsewhere in the meantime
    ''' causes a conflict.
    ''' </summary>
    <Column(Storage:="_A122", DbType:="NVarChar(150)")> _
    Public Property A122() As String
        Get
            Return Me._A122
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A122, value) = False) Then
                Me.SendPropertyChanging()
                Me._A122 = value
                Me.SendPropertyChanged("A122")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column. It must keep UpdateCheck.Never, because SQL Server cannot compare text in the
    ''' concurrency WHERE clause.
    ''' </summary>
    <Column(Storage:="_A123", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A123() As String
        Get
            Return Me._A123
        End Get
        Set(ByVal value As String)
            ' Concurrent edits of A123 by two users are not detected through A123 itself. The
            ' later save replaces the earlier one unless a checked column differs.
            If (String.Equals(Me._A123, value) = False) Then
                Me.SendPropertyChanging()
                Me._A123 = value
                Me.SendPropertyChanged("A123")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column; UpdateCheck.Never is required for the same reason as A123.
    ''' </summary>
    <Column(Storage:="_A124", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A124() As String
        Get
            Return Me._A124
        End Get
        Set(ByVal value As String)
            ' Text may not hold every Unicode character, so a value of A124 can come back altered
            ' after a reload. Assigning the original string then counts as a change.
            If (String.Equals(Me._A124, value) = False) Then
                Me.SendPropertyChanging()
                Me._A124 = value
                Me.SendPropertyChanged("A124")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A 180-character string is accepted by this setter and rejected by SQL Server when A125 is
    ''' submitted.
    ''' </summary>
    <Column(Storage:="_A125", DbType:="NVarChar(150)")> _
    Public Property A125() As String
        Get
            Return Me._A125
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A125, value) = False) Then
                Me.SendPropertyChanging()
                Me._A125 = value
                Me.SendPropertyChanged("A125")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "Via" and "VIA" differ for the ordinal comparison, so switching A126 between them raises the
    ''' events.
    ''' </summary>
    <Column(Storage:="_A126", DbType:="NVarChar(150)")> _
    Public Property A126() As String
        Get
            Return Me._A126
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A126, value) = False) Then
                Me.SendPropertyChanging()
                Me._A126 = value
                Me.SendPropertyChanged("A126")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning "" to a NULL A127 is a change and stores an empty string.
    ''' </summary>
    <Column(Storage:="_A127", DbType:="NVarChar(150)")> _
    Public Property A127() As String
        Get
            Return Me._A127
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A127, value) = False) Then
                Me.SendPropertyChanging()
                Me._A127 = value
                Me.SendPropertyChanged("A127")
            End If
        End Set
    End Property
    ''' <summary>
    ''' With no Name in the attribute, A128 maps to the column "A128".
    ''' </summary>
    <Column(Storage:="_A128", DbType:="NVarChar(150)")> _
    Public Property A128() As String
        Get
            Return Me._A128
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A128, value) = False) Then
                Me.SendPropertyChanging()
                Me._A128 = value
                Me.SendPropertyChanged("A128")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An INSERT sends NULL for an unset A129, so a default defined on the column is bypassed.
    ''' </summary>
    <Column(Storage:="_A129", DbType:="NVarChar(150)")> _
    Public Property A129() As String
        Get
            Return Me._A129
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A129, value) = False) Then
                Me.SendPropertyChanging()
                Me._A129 = value
                Me.SendPropertyChanged("A129")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "Q" and "Q " are different here. A130 counts as changed although SQL Server would compare
    ''' the two as equal.
    ''' </summary>
    <Column(Storage:="_A130", DbType:="NVarChar(150)")> _
    Public Property A130() As String
        Get
            Return Me._A130
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A130, value) = False) Then
                Me.SendPropertyChanging()
                Me._A130 = value
                Me.SendPropertyChanged("A130")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A NULL A131 reads as Nothing, and calling Trim on it throws.
    ''' </summary>
    <Column(Storage:="_A131", DbType:="NVarChar(150)")> _
    Public Property A131() As String
        Get
            Return Me._A131
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A131, value) = False) Then
                Me.SendPropertyChanging()
                Me._A131 = value
                Me.SendPropertyChanged("A131")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A change to A132 alone adds one SET to the UPDATE, while the WHERE still lists every checked
    ''' column.
    ''' </summary>
    <Column(Storage:="_A132", DbType:="NVarChar(150)")> _
    Public Property A132() As String
        Get
            Return Me._A132
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A132, value) = False) Then
                Me.SendPropertyChanging()
                Me._A132 = value
                Me.SendPropertyChanged("A132")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Handlers of PropertyChanged for "A133" read the new value, since the field is set before the
    ''' event.
    ''' </summary>
    <Column(Storage:="_A133", DbType:="NVarChar(150)")> _
    Public Property A133() As String
        Get
            Return Me._A133
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A133, value) = False) Then
                Me.SendPropertyChanging()
                Me._A133 = value
                Me.SendPropertyChanged("A133")
            End If
        End Set
    End Property
    ''' <summary>
    ''' On a new Articolo not yet queued for insert, changes to A134 are not tracked by any
    ''' DataContext.
    ''' </summary>
    <Column(Storage:="_A134", DbType:="NVarChar(150)")> _
    Public Property A134() As String
        Get
            Return Me._A134
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A134, value) = False) Then
                Me.SendPropertyChanging()
                Me._A134 = value
                Me.SendPropertyChanged("A134")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The first change on a tracked row snapshots all columns, so the original A135 is kept even
    ''' if A135 itself changes later.
    ''' </summary>
    <Column(Storage:="_A135", DbType:="NVarChar(150)")> _
    Public Property A135() As String
        Get
            Return Me._A135
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A135, value) = False) Then
                Me.SendPropertyChanging()
                Me._A135 = value
                Me.SendPropertyChanged("A135")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A136 is Unicode, so text in any script is stored without loss within 150 UTF-16 units.
    ''' </summary>
    <Column(Storage:="_A136", DbType:="NVarChar(150)")> _
    Public Property A136() As String
        Get
            Return Me._A136
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A136, value) = False) Then
                Me.SendPropertyChanging()
                Me._A136 = value
                Me.SendPropertyChanged("A136")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The same value assigned twice to A137 raises events only the first time it changes.
    ''' </summary>
    <Column(Storage:="_A137", DbType:="NVarChar(150)")> _
    Public Property A137() As String
        Get
            Return Me._A137
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A137, value) = False) Then
                Me.SendPropertyChanging()
                Me._A137 = value
                Me.SendPropertyChanged("A137")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A DELETE conflicts if A138 was changed elsewhere after the load.
    ''' </summary>
    <Column(Storage:="_A138", DbType:="NVarChar(150)")> _
    Public Property A138() As String
        Get
            Return Me._A138
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A138, value) = False) Then
                Me.SendPropertyChanging()
                Me._A138 = value
                Me.SendPropertyChanged("A138")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting A139 to Nothing writes NULL at the next SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A139", DbType:="NVarChar(150)")> _
    Public Property A139() As String
        Get
            Return Me._A139
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A139, value) = False) Then
                Me.SendPropertyChanging()
                Me._A139 = value
                Me.SendPropertyChanged("A139")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Two spellings of one accented letter that are canonically equal still differ for A140,
    ''' because the comparison is ordinal.
    ''' </summary>
    <Column(Storage:="_A140", DbType:="NVarChar(150)")> _
    Public Property A140() As String
        Get
            Return Me._A140
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A140, value) = False) Then
                Me.SendPropertyChanging()
                Me._A140 = value
                Me.SendPropertyChanged("A140")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The limit of A141 is 150 characters, enforced only by SQL Server at submit.
    ''' </summary>
    <Column(Storage:="_A141", DbType:="NVarChar(150)")> _
    Public Property A141() As String
        Get
            Return Me._A141
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A141, value) = False) Then
                Me.SendPropertyChanging()
                Me._A141 = value
                Me.SendPropertyChanged("A141")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The original A142 is sent with each UPDATE and DELETE as part of the WHERE, changed or not.
    ''' </summary>
    <Column(Storage:="_A142", DbType:="NVarChar(150)")> _
    Public Property A142() As String
        Get
            Return Me._A142
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A142, value) = False) Then
                Me.SendPropertyChanging()
                Me._A142 = value
                Me.SendPropertyChanged("A142")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Three assignments of A143 before one submit write only the last value, and the check uses
    ''' the value first loaded.
    ''' </summary>
    <Column(Storage:="_A143", DbType:="NVarChar(150)")> _
    Public Property A143() As String
        Get
            Return Me._A143
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A143, value) = False) Then
                Me.SendPropertyChanging()
                Me._A143 = value
                Me.SendPropertyChanged("A143")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing to Nothing leaves A144 unchanged and raises no event.
    ''' </summary>
    <Column(Storage:="_A144", DbType:="NVarChar(150)")> _
    Public Property A144() As String
        Get
            Return Me._A144
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A144, value) = False) Then
                Me.SendPropertyChanging()
                Me._A144 = value
                Me.SendPropertyChanged("A144")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A145 maps by property name. Renaming it needs Name:="A145" in the attribute to keep the
    ''' column.
    ''' </summary>
    <Column(Storage:="_A145", DbType:="NVarChar(150)")> _
    Public Property A145() As String
        Get
            Return Me._A145
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A145, value) = False) Then
                Me.SendPropertyChanging()
                Me._A145 = value
                Me.SendPropertyChanged("A145")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A146 is stored exactly as given, including inner line breaks, if it fits in 150 characters.
    ''' </summary>
    <Column(Storage:="_A146", DbType:="NVarChar(150)")> _
    Public Property A146() As String
        Get
            Return Me._A146
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A146, value) = False) Then
                Me.SendPropertyChanging()
                Me._A146 = value
                Me.SendPropertyChanged("A146")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Two users changing A147 and A148 on the same row collide, because the later WHERE holds the
    ''' original values of both.
    ''' </summary>
    <Column(Storage:="_A147", DbType:="NVarChar(150)")> _
    Public Property A147() As String
        Get
            Return Me._A147
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A147, value) = False) Then
                Me.SendPropertyChanging()
                Me._A147 = value
                Me.SendPropertyChanged("A147")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An unset A148 is inserted as NULL.
    ''' </summary>
    <Column(Storage:="_A148", DbType:="NVarChar(150)")> _
    Public Property A148() As String
        Get
            Return Me._A148
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A148, value) = False) Then
                Me.SendPropertyChanging()
                Me._A148 = value
                Me.SendPropertyChanged("A148")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "  " in A149 is neither Nothing nor "" and is stored as two spaces.
    ''' </summary>
    <Column(Storage:="_A149", DbType:="NVarChar(150)")> _
    Public Property A149() As String
        Get
            Return Me._A149
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A149, value) = False) Then
                Me.SendPropertyChanging()
                Me._A149 = value
                Me.SendPropertyChanged("A149")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A change to A150 marks the row modified, and all changes on the row go out in one UPDATE.
    ''' </summary>
    <Column(Storage:="_A150", DbType:="NVarChar(150)")> _
    Public Property A150() As String
        Get
            Return Me._A150
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A150, value) = False) Then
                Me.SendPropertyChanging()
                Me._A150 = value
                Me.SendPropertyChanged("A150")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A throwing PropertyChanged handler leaves A151 already changed.
    ''' </summary>
    <Column(Storage:="_A151", DbType:="NVarChar(150)")> _
    Public Property A151() As String
        Get
            Return Me._A151
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A151, value) = False) Then
                Me.SendPropertyChanging()
                Me._A151 = value
                Me.SendPropertyChanged("A151")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A throwing PropertyChanging handler leaves A152 as it was, because the field is not yet
    ''' written.
    ''' </summary>
    <Column(Storage:="_A152", DbType:="NVarChar(150)")> _
    Public Property A152() As String
        Get
            Return Me._A152
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A152, value) = False) Then
                Me.SendPropertyChanging()
                Me._A152 = value
                Me.SendPropertyChanged("A152")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Surrogate pairs count as two units toward the 150 allowed in A153.
    ''' </summary>
    <Column(Storage:="_A153", DbType:="NVarChar(150)")> _
    Public Property A153() As String
        Get
            Return Me._A153
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A153, value) = False) Then
                Me.SendPropertyChanging()
                Me._A153 = value
                Me.SendPropertyChanged("A153")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "Ü" and "ü" differ ordinally, so a case change to A154 is always saved.
    ''' </summary>
    <Column(Storage:="_A154", DbType:="NVarChar(150)")> _
    Public Property A154() As String
        Get
            Return Me._A154
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A154, value) = False) Then
                Me.SendPropertyChanging()
                Me._A154 = value
                Me.SendPropertyChanged("A154")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A filter on A155 = "" does not return the rows where A155 is NULL.
    ''' </summary>
    <Column(Storage:="_A155", DbType:="NVarChar(150)")> _
    Public Property A155() As String
        Get
            Return Me._A155
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A155, value) = False) Then
                Me.SendPropertyChanging()
                Me._A155 = value
                Me.SendPropertyChanged("A155")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LINQ to SQL reads _A156 directly. This getter is not used when loading or comparing.
    ''' </summary>
    <Column(Storage:="_A156", DbType:="NVarChar(150)")> _
    Public Property A156() As String
        Get
            Return Me._A156
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A156, value) = False) Then
                Me.SendPropertyChanging()
                Me._A156 = value
                Me.SendPropertyChanged("A156")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "10" and "010" differ as strings, so the change is saved for A157.
    ''' </summary>
    <Column(Storage:="_A157", DbType:="NVarChar(150)")> _
    Public Property A157() As String
        Get
            Return Me._A157
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A157, value) = False) Then
                Me.SendPropertyChanging()
                Me._A157 = value
                Me.SendPropertyChanged("A157")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A conflict leaves A158 with its in-memory value. Nothing is written for that row.
    ''' </summary>
    <Column(Storage:="_A158", DbType:="NVarChar(150)")> _
    Public Property A158() As String
        Get
            Return Me._A158
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A158, value) = False) Then
                Me.SendPropertyChanging()
                Me._A158 = value
                Me.SendPropertyChanged("A158")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No other member of this class reads A159.
    ''' </summary>
    <Column(Storage:="_A159", DbType:="NVarChar(150)")> _
    Public Property A159() As String
        Get
            Return Me._A159
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A159, value) = False) Then
                Me.SendPropertyChanging()
                Me._A159 = value
                Me.SendPropertyChanged("A159")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The DELETE compares the loaded A160, not a later assignment.
    ''' </summary>
    <Column(Storage:="_A160", DbType:="NVarChar(150)")> _
    Public Property A160() As String
        Get
            Return Me._A160
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A160, value) = False) Then
                Me.SendPropertyChanging()
                Me._A160 = value
                Me.SendPropertyChanged("A160")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Like its neighbours, A161 is checked in the concurrency WHERE.
    ''' </summary>
    <Column(Storage:="_A161", DbType:="NVarChar(150)")> _
    Public Property A161() As String
        Get
            Return Me._A161
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A161, value) = False) Then
                Me.SendPropertyChanging()
                Me._A161 = value
                Me.SendPropertyChanged("A161")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A162 loaded as NULL is compared with IS NULL at submit.
    ''' </summary>
    <Column(Storage:="_A162", DbType:="NVarChar(150)")> _
    Public Property A162() As String
        Get
            Return Me._A162
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A162, value) = False) Then
                Me.SendPropertyChanging()
                Me._A162 = value
                Me.SendPropertyChanged("A162")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A163 is the last checked column before the Text pair A164 and A165.
    ''' </summary>
    <Column(Storage:="_A163", DbType:="NVarChar(150)")> _
    Public Property A163() As String
        Get
            Return Me._A163
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A163, value) = False) Then
                Me.SendPropertyChanging()
                Me._A163 = value
                Me.SendPropertyChanged("A163")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column. It must keep UpdateCheck.Never, because SQL Server cannot compare text in the
    ''' concurrency WHERE clause.
    ''' </summary>
    <Column(Storage:="_A164", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A164() As String
        Get
            Return Me._A164
        End Get
        Set(ByVal value As String)
            ' The concurrency check skips A164, so concurrent edits to it alone are not detected.
            ' The later save wins.
            If (String.Equals(Me._A164, value) = False) Then
                Me.SendPropertyChanging()
                Me._A164 = value
                Me.SendPropertyChanged("A164")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column; UpdateCheck.Never is required for the same reason as A164.
    ''' </summary>
    <Column(Storage:="_A165", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A165() As String
        Get
            Return Me._A165
        End Get
        Set(ByVal value As String)
            ' An identical long text assigned to A165 raises nothing. Only a real difference puts
            ' A165 into the UPDATE.
            If (String.Equals(Me._A165, value) = False) Then
                Me.SendPropertyChanging()
                Me._A165 = value
                Me.SendPropertyChanged("A165")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A166 is back in the concurrency WHERE, so a concurrent edit of it alone causes a conflict.
    ''' </summary>
    <Column(Storage:="_A166", DbType:="NVarChar(150)")> _
    Public Property A166() As String
        Get
            Return Me._A166
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A166, value) = False) Then
                Me.SendPropertyChanging()
                Me._A166 = value
                Me.SendPropertyChanged("A166")
            End If
        End Set
    End Property
    ''' <summary>
    ''' If A167 was NULL at load and someone then stored "x", the IS NULL test fails and
    ''' SubmitChanges conflicts.
    ''' </summary>
    <Column(Storage:="_A167", DbType:="NVarChar(150)")> _
    Public Property A167() As String
        Get
            Return Me._A167
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A167, value) = False) Then
                Me.SendPropertyChanging()
                Me._A167 = value
                Me.SendPropertyChanged("A167")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A 151-character A168 passes here and fails at SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A168", DbType:="NVarChar(150)")> _
    Public Property A168() As String
        Get
            Return Me._A168
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A168, value) = False) Then
                Me.SendPropertyChanging()
                Me._A168 = value
                Me.SendPropertyChanged("A168")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "Ok" to "OK" counts as a change to A169.
    ''' </summary>
    <Column(Storage:="_A169", DbType:="NVarChar(150)")> _
    Public Property A169() As String
        Get
            Return Me._A169
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A169, value) = False) Then
                Me.SendPropertyChanging()
                Me._A169 = value
                Me.SendPropertyChanged("A169")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "" and Nothing are stored differently in A170: as an empty string and as NULL.
    ''' </summary>
    <Column(Storage:="_A170", DbType:="NVarChar(150)")> _
    Public Property A170() As String
        Get
            Return Me._A170
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A170, value) = False) Then
                Me.SendPropertyChanging()
                Me._A170 = value
                Me.SendPropertyChanged("A170")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A171 maps to the column "A171" by its property name.
    ''' </summary>
    <Column(Storage:="_A171", DbType:="NVarChar(150)")> _
    Public Property A171() As String
        Get
            Return Me._A171
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A171, value) = False) Then
                Me.SendPropertyChanging()
                Me._A171 = value
                Me.SendPropertyChanged("A171")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The INSERT includes NULL for an unset A172.
    ''' </summary>
    <Column(Storage:="_A172", DbType:="NVarChar(150)")> _
    Public Property A172() As String
        Get
            Return Me._A172
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A172, value) = False) Then
                Me.SendPropertyChanging()
                Me._A172 = value
                Me.SendPropertyChanged("A172")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A trailing space makes A173 count as changed in memory.
    ''' </summary>
    <Column(Storage:="_A173", DbType:="NVarChar(150)")> _
    Public Property A173() As String
        Get
            Return Me._A173
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A173, value) = False) Then
                Me.SendPropertyChanging()
                Me._A173 = value
                Me.SendPropertyChanged("A173")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A NULL A174 reads as Nothing. Test it before calling string members.
    ''' </summary>
    <Column(Storage:="_A174", DbType:="NVarChar(150)")> _
    Public Property A174() As String
        Get
            Return Me._A174
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A174, value) = False) Then
                Me.SendPropertyChanging()
                Me._A174 = value
                Me.SendPropertyChanged("A174")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only changed columns, such as A175 alone, are listed in the SET of the UPDATE.
    ''' </summary>
    <Column(Storage:="_A175", DbType:="NVarChar(150)")> _
    Public Property A175() As String
        Get
            Return Me._A175
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A175, value) = False) Then
                Me.SendPropertyChanging()
                Me._A175 = value
                Me.SendPropertyChanged("A175")
            End If
        End Set
    End Property
    ''' <summary>
    ''' PropertyChanged for "A176" comes after the write, so handlers see the new value.
    ''' </summary>
    <Column(Storage:="_A176", DbType:="NVarChar(150)")> _
    Public Property A176() As String
        Get
            Return Me._A176
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A176, value) = False) Then
                Me.SendPropertyChanging()
                Me._A176 = value
                Me.SendPropertyChanged("A176")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Changes to A177 on an unattached object are not tracked.
    ''' </summary>
    <Column(Storage:="_A177", DbType:="NVarChar(150)")> _
    Public Property A177() As String
        Get
            Return Me._A177
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A177, value) = False) Then
                Me.SendPropertyChanging()
                Me._A177 = value
                Me.SendPropertyChanged("A177")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The snapshot on the first change covers A178, even when A178 changes later.
    ''' </summary>
    <Column(Storage:="_A178", DbType:="NVarChar(150)")> _
    Public Property A178() As String
        Get
            Return Me._A178
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A178, value) = False) Then
                Me.SendPropertyChanging()
                Me._A178 = value
                Me.SendPropertyChanged("A178")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A179 keeps Unicode text exactly within 150 UTF-16 units.
    ''' </summary>
    <Column(Storage:="_A179", DbType:="NVarChar(150)")> _
    Public Property A179() As String
        Get
            Return Me._A179
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A179, value) = False) Then
                Me.SendPropertyChanging()
                Me._A179 = value
                Me.SendPropertyChanged("A179")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reassigning the current A180 produces no event and no UPDATE.
    ''' </summary>
    <Column(Storage:="_A180", DbType:="NVarChar(150)")> _
    Public Property A180() As String
        Get
            Return Me._A180
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A180, value) = False) Then
                Me.SendPropertyChanging()
                Me._A180 = value
                Me.SendPropertyChanged("A180")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A DELETE conflicts if A181 changed elsewhere since the load.
    ''' </summary>
    <Column(Storage:="_A181", DbType:="NVarChar(150)")> _
    Public Property A181() As String
        Get
            Return Me._A181
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A181, value) = False) Then
                Me.SendPropertyChanging()
                Me._A181 = value
                Me.SendPropertyChanged("A181")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing A182 to Nothing stores NULL.
    ''' </summary>
    <Column(Storage:="_A182", DbType:="NVarChar(150)")> _
    Public Property A182() As String
        Get
            Return Me._A182
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A182, value) = False) Then
                Me.SendPropertyChanging()
                Me._A182 = value
                Me.SendPropertyChanged("A182")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ordinal comparison treats differently normalized forms as different values of A183.
    ''' </summary>
    <Column(Storage:="_A183", DbType:="NVarChar(150)")> _
    Public Property A183() As String
        Get
            Return Me._A183
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A183, value) = False) Then
                Me.SendPropertyChanging()
                Me._A183 = value
                Me.SendPropertyChanged("A183")
            End If
        End Set
    End Property
    ''' <summary>
    ''' 150 characters is the most A184 can hold, checked only by SQL Server.
    ''' </summary>
    <Column(Storage:="_A184", DbType:="NVarChar(150)")> _
    Public Property A184() As String
        Get
            Return Me._A184
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A184, value) = False) Then
                Me.SendPropertyChanging()
                Me._A184 = value
                Me.SendPropertyChanged("A184")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The original A185 goes into each UPDATE and DELETE WHERE.
    ''' </summary>
    <Column(Storage:="_A185", DbType:="NVarChar(150)")> _
    Public Property A185() As String
        Get
            Return Me._A185
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A185, value) = False) Then
                Me.SendPropertyChanging()
                Me._A185 = value
                Me.SendPropertyChanged("A185")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only the last of several assignments to A186 before a submit is written.
    ''' </summary>
    <Column(Storage:="_A186", DbType:="NVarChar(150)")> _
    Public Property A186() As String
        Get
            Return Me._A186
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A186, value) = False) Then
                Me.SendPropertyChanging()
                Me._A186 = value
                Me.SendPropertyChanged("A186")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning Nothing over Nothing leaves A187 unchanged.
    ''' </summary>
    <Column(Storage:="_A187", DbType:="NVarChar(150)")> _
    Public Property A187() As String
        Get
            Return Me._A187
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A187, value) = False) Then
                Me.SendPropertyChanging()
                Me._A187 = value
                Me.SendPropertyChanged("A187")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A188 maps by name. Renaming it needs Name:= in the attribute.
    ''' </summary>
    <Column(Storage:="_A188", DbType:="NVarChar(150)")> _
    Public Property A188() As String
        Get
            Return Me._A188
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A188, value) = False) Then
                Me.SendPropertyChanging()
                Me._A188 = value
                Me.SendPropertyChanged("A188")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Leading spaces in A189 are kept. Nothing in this class trims them.
    ''' </summary>
    <Column(Storage:="_A189", DbType:="NVarChar(150)")> _
    Public Property A189() As String
        Get
            Return Me._A189
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A189, value) = False) Then
                Me.SendPropertyChanging()
                Me._A189 = value
                Me.SendPropertyChanged("A189")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Concurrent edits of A190 and A191 by different users still conflict through the WHERE.
    ''' </summary>
    <Column(Storage:="_A190", DbType:="NVarChar(150)")> _
    Public Property A190() As String
        Get
            Return Me._A190
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A190, value) = False) Then
                Me.SendPropertyChanging()
                Me._A190 = value
                Me.SendPropertyChanged("A190")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An unset A191 is inserted as NULL.
    ''' </summary>
    <Column(Storage:="_A191", DbType:="NVarChar(150)")> _
    Public Property A191() As String
        Get
            Return Me._A191
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A191, value) = False) Then
                Me.SendPropertyChanging()
                Me._A191 = value
                Me.SendPropertyChanged("A191")
            End If
        End Set
    End Property
    ''' <summary>
    ''' " " in A192 is distinct from "" and from Nothing.
    ''' </summary>
    <Column(Storage:="_A192", DbType:="NVarChar(150)")> _
    Public Property A192() As String
        Get
            Return Me._A192
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A192, value) = False) Then
                Me.SendPropertyChanging()
                Me._A192 = value
                Me.SendPropertyChanged("A192")
            End If
        End Set
    End Property
    ''' <summary>
    ''' One change to A193 marks the whole row modified.
    ''' </summary>
    <Column(Storage:="_A193", DbType:="NVarChar(150)")> _
    Public Property A193() As String
        Get
            Return Me._A193
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A193, value) = False) Then
                Me.SendPropertyChanging()
                Me._A193 = value
                Me.SendPropertyChanged("A193")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A throwing PropertyChanged handler leaves A194 with the new value.
    ''' </summary>
    <Column(Storage:="_A194", DbType:="NVarChar(150)")> _
    Public Property A194() As String
        Get
            Return Me._A194
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A194, value) = False) Then
                Me.SendPropertyChanging()
                Me._A194 = value
                Me.SendPropertyChanged("A194")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A throwing PropertyChanging handler leaves A195 unchanged.
    ''' </summary>
    <Column(Storage:="_A195", DbType:="NVarChar(150)")> _
    Public Property A195() As String
        Get
            Return Me._A195
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A195, value) = False) Then
                Me.SendPropertyChanging()
                Me._A195 = value
                Me.SendPropertyChanged("A195")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Surrogate pairs use two of the 150 units of A196.
    ''' </summary>
    <Column(Storage:="_A196", DbType:="NVarChar(150)")> _
    Public Property A196() As String
        Get
            Return Me._A196
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A196, value) = False) Then
                Me.SendPropertyChanging()
                Me._A196 = value
                Me.SendPropertyChanged("A196")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "Ç" and "ç" differ ordinally, so a case change to A197 is saved.
    ''' </summary>
    <Column(Storage:="_A197", DbType:="NVarChar(150)")> _
    Public Property A197() As String
        Get
            Return Me._A197
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A197, value) = False) Then
                Me.SendPropertyChanging()
                Me._A197 = value
                Me.SendPropertyChanged("A197")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A filter on A198 = "" skips the rows where A198 is NULL.
    ''' </summary>
    <Column(Storage:="_A198", DbType:="NVarChar(150)")> _
    Public Property A198() As String
        Get
            Return Me._A198
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A198, value) = False) Then
                Me.SendPropertyChanging()
                Me._A198 = value
                Me.SendPropertyChanged("A198")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LINQ to SQL uses _A199 through Storage, not this getter.
    ''' </summary>
    <Column(Storage:="_A199", DbType:="NVarChar(150)")> _
    Public Property A199() As String
        Get
            Return Me._A199
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A199, value) = False) Then
                Me.SendPropertyChanging()
                Me._A199 = value
                Me.SendPropertyChanged("A199")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "5" and "05" differ as text in A200.
    ''' </summary>
    <Column(Storage:="_A200", DbType:="NVarChar(150)")> _
    Public Property A200() As String
        Get
            Return Me._A200
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A200, value) = False) Then
                Me.SendPropertyChanging()
                Me._A200 = value
                Me.SendPropertyChanged("A200")
            End If
        End Set
    End Property
    ''' <summary>
    ''' After a conflict, A201 keeps its in-memory value.
    ''' </summary>
    <Column(Storage:="_A201", DbType:="NVarChar(150)")> _
    Public Property A201() As String
        Get
            Return Me._A201
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A201, value) = False) Then
                Me.SendPropertyChanging()
                Me._A201 = value
                Me.SendPropertyChanged("A201")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A202 is not read anywhere else in this class.
    ''' </summary>
    <Column(Storage:="_A202", DbType:="NVarChar(150)")> _
    Public Property A202() As String
        Get
            Return Me._A202
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A202, value) = False) Then
                Me.SendPropertyChanging()
                Me._A202 = value
                Me.SendPropertyChanged("A202")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The DELETE checks the loaded A203.
    ''' </summary>
    <Column(Storage:="_A203", DbType:="NVarChar(150)")> _
    Public Property A203() As String
        Get
            Return Me._A203
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A203, value) = False) Then
                Me.SendPropertyChanging()
                Me._A203 = value
                Me.SendPropertyChanged("A203")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A204 is the last checked column before the Text pair A205 and A206.
    ''' </summary>
    <Column(Storage:="_A204", DbType:="NVarChar(150)")> _
    Public Property A204() As String
        Get
            Return Me._A204
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A204, value) = False) Then
                Me.SendPropertyChanging()
                Me._A204 = value
                Me.SendPropertyChanged("A204")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column. It must keep UpdateCheck.Never, because SQL Server cannot compare text in the
    ''' concurrency WHERE clause.
    ''' </summary>
    <Column(Storage:="_A205", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A205() As String
        Get
            Return Me._A205
        End Get
        Set(ByVal value As String)
            ' A205 is outside the concurrency check, so the later of two concurrent edits to it
            ' wins without a conflict.
            If (String.Equals(Me._A205, value) = False) Then
                Me.SendPropertyChanging()
                Me._A205 = value
                Me.SendPropertyChanged("A205")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column; UpdateCheck.Never is required for the same reason as A205.
    ''' </summary>
    <Column(Storage:="_A206", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A206() As String
        Get
            Return Me._A206
        End Get
        Set(ByVal value As String)
            ' A206 may lose characters the code page of the column lacks. Reassigning the original
            ' string then counts as a change.
            If (String.Equals(Me._A206, value) = False) Then
                Me.SendPropertyChanging()
                Me._A206 = value
                Me.SendPropertyChanged("A206")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A207 returns to the concurrency check, and a concurrent edit of it causes a conflict.
    ''' </summary>
    <Column(Storage:="_A207", DbType:="NVarChar(150)")> _
    Public Property A207() As String
        Get
            Return Me._A207
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A207, value) = False) Then
                Me.SendPropertyChanging()
                Me._A207 = value
                Me.SendPropertyChanged("A207")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A208 loaded as NULL is tested with IS NULL at submit.
    ''' </summary>
    <Column(Storage:="_A208", DbType:="NVarChar(150)")> _
    Public Property A208() As String
        Get
            Return Me._A208
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A208, value) = False) Then
                Me.SendPropertyChanging()
                Me._A208 = value
                Me.SendPropertyChanged("A208")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A 151-character A209 fails only at SubmitChanges.
    ''' </summary>
    <Column(Storage:="_A209", DbType:="NVarChar(150)")> _
    Public Property A209() As String
        Get
            Return Me._A209
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A209, value) = False) Then
                Me.SendPropertyChanging()
                Me._A209 = value
                Me.SendPropertyChanged("A209")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A case-only change to A210 is a change, because the comparison is ordinal.
    ''' </summary>
    <Column(Storage:="_A210", DbType:="NVarChar(150)")> _
    Public Property A210() As String
        Get
            Return Me._A210
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A210, value) = False) Then
                Me.SendPropertyChanging()
                Me._A210 = value
                Me.SendPropertyChanged("A210")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning "" to a NULL A211 stores an empty string.
    ''' </summary>
    <Column(Storage:="_A211", DbType:="NVarChar(150)")> _
    Public Property A211() As String
        Get
            Return Me._A211
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A211, value) = False) Then
                Me.SendPropertyChanging()
                Me._A211 = value
                Me.SendPropertyChanged("A211")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A212 maps to the column "A212" by property name.
    ''' </summary>
    <Column(Storage:="_A212", DbType:="NVarChar(150)")> _
    Public Property A212() As String
        Get
            Return Me._A212
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A212, value) = False) Then
                Me.SendPropertyChanging()
                Me._A212 = value
                Me.SendPropertyChanged("A212")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An unset A213 is inserted as NULL.
    ''' </summary>
    <Column(Storage:="_A213", DbType:="NVarChar(150)")> _
    Public Property A213() As String
        Get
            Return Me._A213
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A213, value) = False) Then
                Me.SendPropertyChanging()
                Me._A213 = value
                Me.SendPropertyChanged("A213")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "B" and "B " differ for A214, though SQL Server would compare them as equal.
    ''' </summary>
    <Column(Storage:="_A214", DbType:="NVarChar(150)")> _
    Public Property A214() As String
        Get
            Return Me._A214
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A214, value) = False) Then
                Me.SendPropertyChanging()
                Me._A214 = value
                Me.SendPropertyChanged("A214")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A NULL A215 reads as Nothing.
    ''' </summary>
    <Column(Storage:="_A215", DbType:="NVarChar(150)")> _
    Public Property A215() As String
        Get
            Return Me._A215
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A215, value) = False) Then
                Me.SendPropertyChanging()
                Me._A215 = value
                Me.SendPropertyChanged("A215")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A change to A216 alone puts one SET in the UPDATE.
    ''' </summary>
    <Column(Storage:="_A216", DbType:="NVarChar(150)")> _
    Public Property A216() As String
        Get
            Return Me._A216
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A216, value) = False) Then
                Me.SendPropertyChanging()
                Me._A216 = value
                Me.SendPropertyChanged("A216")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Handlers of PropertyChanged for "A217" see the new value.
    ''' </summary>
    <Column(Storage:="_A217", DbType:="NVarChar(150)")> _
    Public Property A217() As String
        Get
            Return Me._A217
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A217, value) = False) Then
                Me.SendPropertyChanging()
                Me._A217 = value
                Me.SendPropertyChanged("A217")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Changes to A218 before the object is tracked are not seen by any DataContext.
    ''' </summary>
    <Column(Storage:="_A218", DbType:="NVarChar(150)")> _
    Public Property A218() As String
        Get
            Return Me._A218
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A218, value) = False) Then
                Me.SendPropertyChanging()
                Me._A218 = value
                Me.SendPropertyChanged("A218")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The first change on a tracked row also snapshots A219.
    ''' </summary>
    <Column(Storage:="_A219", DbType:="NVarChar(150)")> _
    Public Property A219() As String
        Get
            Return Me._A219
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A219, value) = False) Then
                Me.SendPropertyChanging()
                Me._A219 = value
                Me.SendPropertyChanged("A219")
            End If
        End Set
    End Property
    ''' <summary>
    ''' NVarChar(255), the same width as A120; the other NVarChar columns here hold at most 150
    ''' characters.
    ''' </summary>
    <Column(Storage:="_A220", DbType:="NVarChar(255)")> _
    Public Property A220() As String
        Get
            Return Me._A220
        End Get
        Set(ByVal value As String)
            ' At 255 characters, A220 matches A120. A 255-character value copied into a
            ' 150-character column fails at submit.
            If (String.Equals(Me._A220, value) = False) Then
                Me.SendPropertyChanging()
                Me._A220 = value
                Me.SendPropertyChanged("A220")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A221 is compared in the concurrency WHERE.
    ''' </summary>
    <Column(Storage:="_A221", DbType:="NVarChar(150)")> _
    Public Property A221() As String
        Get
            Return Me._A221
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A221, value) = False) Then
                Me.SendPropertyChanging()
                Me._A221 = value
                Me.SendPropertyChanged("A221")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A222 loaded as NULL is tested with IS NULL.
    ''' </summary>
    <Column(Storage:="_A222", DbType:="NVarChar(150)")> _
    Public Property A222() As String
        Get
            Return Me._A222
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A222, value) = False) Then
                Me.SendPropertyChanging()
                Me._A222 = value
                Me.SendPropertyChanged("A222")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A 200-character A223 is rejected only by SQL Server.
    ''' </summary>
    <Column(Storage:="_A223", DbType:="NVarChar(150)")> _
    Public Property A223() As String
        Get
            Return Me._A223
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A223, value) = False) Then
                Me.SendPropertyChanging()
                Me._A223 = value
                Me.SendPropertyChanged("A223")
            End If
        End Set
    End Property
    ''' <summary>
    ''' "Nord" to "NORD" is a change for A224.
    ''' </summary>
    <Column(Storage:="_A224", DbType:="NVarChar(150)")> _
    Public Property A224() As String
        Get
            Return Me._A224
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A224, value) = False) Then
                Me.SendPropertyChanging()
                Me._A224 = value
                Me.SendPropertyChanged("A224")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and "" store differently in A225.
    ''' </summary>
    <Column(Storage:="_A225", DbType:="NVarChar(150)")> _
    Public Property A225() As String
        Get
            Return Me._A225
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A225, value) = False) Then
                Me.SendPropertyChanging()
                Me._A225 = value
                Me.SendPropertyChanged("A225")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A226 maps by property name to the column "A226".
    ''' </summary>
    <Column(Storage:="_A226", DbType:="NVarChar(150)")> _
    Public Property A226() As String
        Get
            Return Me._A226
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A226, value) = False) Then
                Me.SendPropertyChanging()
                Me._A226 = value
                Me.SendPropertyChanged("A226")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An unset A227 is inserted as NULL.
    ''' </summary>
    <Column(Storage:="_A227", DbType:="NVarChar(150)")> _
    Public Property A227() As String
        Get
            Return Me._A227
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A227, value) = False) Then
                Me.SendPropertyChanging()
                Me._A227 = value
                Me.SendPropertyChanged("A227")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A trailing space counts as a change to A228.
    ''' </summary>
    <Column(Storage:="_A228", DbType:="NVarChar(150)")> _
    Public Property A228() As String
        Get
            Return Me._A228
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A228, value) = False) Then
                Me.SendPropertyChanging()
                Me._A228 = value
                Me.SendPropertyChanged("A228")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A NULL A229 reads as Nothing.
    ''' </summary>
    <Column(Storage:="_A229", DbType:="NVarChar(150)")> _
    Public Property A229() As String
        Get
            Return Me._A229
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A229, value) = False) Then
                Me.SendPropertyChanging()
                Me._A229 = value
                Me.SendPropertyChanged("A229")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only a changed A230 enters the SET list.
    ''' </summary>
    <Column(Storage:="_A230", DbType:="NVarChar(150)")> _
    Public Property A230() As String
        Get
            Return Me._A230
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A230, value) = False) Then
                Me.SendPropertyChanging()
                Me._A230 = value
                Me.SendPropertyChanged("A230")
            End If
        End Set
    End Property
    ''' <summary>
    ''' PropertyChanged handlers see the new A231.
    ''' </summary>
    <Column(Storage:="_A231", DbType:="NVarChar(150)")> _
    Public Property A231() As String
        Get
            Return Me._A231
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A231, value) = False) Then
                Me.SendPropertyChanging()
                Me._A231 = value
                Me.SendPropertyChanged("A231")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Changes to A232 on a detached object are not tracked.
    ''' </summary>
    <Column(Storage:="_A232", DbType:="NVarChar(150)")> _
    Public Property A232() As String
        Get
            Return Me._A232
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A232, value) = False) Then
                Me.SendPropertyChanging()
                Me._A232 = value
                Me.SendPropertyChanged("A232")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The first-change snapshot also holds the original A233.
    ''' </summary>
    <Column(Storage:="_A233", DbType:="NVarChar(150)")> _
    Public Property A233() As String
        Get
            Return Me._A233
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A233, value) = False) Then
                Me.SendPropertyChanging()
                Me._A233 = value
                Me.SendPropertyChanged("A233")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A234 keeps Unicode text within 150 UTF-16 units.
    ''' </summary>
    <Column(Storage:="_A234", DbType:="NVarChar(150)")> _
    Public Property A234() As String
        Get
            Return Me._A234
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A234, value) = False) Then
                Me.SendPropertyChanging()
                Me._A234 = value
                Me.SendPropertyChanged("A234")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reassigning the current A235 raises nothing.
    ''' </summary>
    <Column(Storage:="_A235", DbType:="NVarChar(150)")> _
    Public Property A235() As String
        Get
            Return Me._A235
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A235, value) = False) Then
                Me.SendPropertyChanging()
                Me._A235 = value
                Me.SendPropertyChanged("A235")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A DELETE conflicts if A236 changed elsewhere.
    ''' </summary>
    <Column(Storage:="_A236", DbType:="NVarChar(150)")> _
    Public Property A236() As String
        Get
            Return Me._A236
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A236, value) = False) Then
                Me.SendPropertyChanging()
                Me._A236 = value
                Me.SendPropertyChanged("A236")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing A237 stores NULL.
    ''' </summary>
    <Column(Storage:="_A237", DbType:="NVarChar(150)")> _
    Public Property A237() As String
        Get
            Return Me._A237
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A237, value) = False) Then
                Me.SendPropertyChanging()
                Me._A237 = value
                Me.SendPropertyChanged("A237")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Differently normalized forms count as different values of A238.
    ''' </summary>
    <Column(Storage:="_A238", DbType:="NVarChar(150)")> _
    Public Property A238() As String
        Get
            Return Me._A238
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A238, value) = False) Then
                Me.SendPropertyChanging()
                Me._A238 = value
                Me.SendPropertyChanged("A238")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The 150-character limit of A239 is enforced only by SQL Server.
    ''' </summary>
    <Column(Storage:="_A239", DbType:="NVarChar(150)")> _
    Public Property A239() As String
        Get
            Return Me._A239
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A239, value) = False) Then
                Me.SendPropertyChanging()
                Me._A239 = value
                Me.SendPropertyChanged("A239")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The original A240 goes into each UPDATE and DELETE WHERE.
    ''' </summary>
    <Column(Storage:="_A240", DbType:="NVarChar(150)")> _
    Public Property A240() As String
        Get
            Return Me._A240
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A240, value) = False) Then
                Me.SendPropertyChanging()
                Me._A240 = value
                Me.SendPropertyChanged("A240")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only the last assignment of A241 before a submit is written.
    ''' </summary>
    <Column(Storage:="_A241", DbType:="NVarChar(150)")> _
    Public Property A241() As String
        Get
            Return Me._A241
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A241, value) = False) Then
                Me.SendPropertyChanging()
                Me._A241 = value
                Me.SendPropertyChanged("A241")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing over Nothing leaves A242 unchanged.
    ''' </summary>
    <Column(Storage:="_A242", DbType:="NVarChar(150)")> _
    Public Property A242() As String
        Get
            Return Me._A242
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A242, value) = False) Then
                Me.SendPropertyChanging()
                Me._A242 = value
                Me.SendPropertyChanged("A242")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Renaming A243 needs Name:= in the attribute to keep the column.
    ''' </summary>
    <Column(Storage:="_A243", DbType:="NVarChar(150)")> _
    Public Property A243() As String
        Get
            Return Me._A243
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A243, value) = False) Then
                Me.SendPropertyChanging()
                Me._A243 = value
                Me.SendPropertyChanged("A243")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Spaces in A244 are stored as given.
    ''' </summary>
    <Column(Storage:="_A244", DbType:="NVarChar(150)")> _
    Public Property A244() As String
        Get
            Return Me._A244
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A244, value) = False) Then
                Me.SendPropertyChanging()
                Me._A244 = value
                Me.SendPropertyChanged("A244")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A245 is the last checked generic column before the Text pair A246 and A247.
    ''' </summary>
    <Column(Storage:="_A245", DbType:="NVarChar(150)")> _
    Public Property A245() As String
        Get
            Return Me._A245
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._A245, value) = False) Then
                Me.SendPropertyChanging()
                Me._A245 = value
                Me.SendPropertyChanged("A245")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column. It must keep UpdateCheck.Never, because SQL Server cannot compare text in the
    ''' concurrency WHERE clause.
    ''' </summary>
    <Column(Storage:="_A246", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A246() As String
        Get
            Return Me._A246
        End Get
        Set(ByVal value As String)
            ' A246 is outside the concurrency check, so concurrent edits to it resolve as
            ' last-write-wins.
            If (String.Equals(Me._A246, value) = False) Then
                Me.SendPropertyChanging()
                Me._A246 = value
                Me.SendPropertyChanged("A246")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column; UpdateCheck.Never is required for the same reason as A246.
    ''' </summary>
    <Column(Storage:="_A247", DbType:="Text", UpdateCheck:=UpdateCheck.Never)> _
    Public Property A247() As String
        Get
            Return Me._A247
        End Get
        Set(ByVal value As String)
            ' An identical long A247 raises nothing. A difference puts it into the UPDATE.
            If (String.Equals(Me._A247, value) = False) Then
                Me.SendPropertyChanging()
                Me._A247 = value
                Me.SendPropertyChanged("A247")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last generic column. Adding columns beyond it means adding a field, a Storage mapping and a
    ''' property name string that all match.
    ''' </summary>
    <Column(Storage:="_A248", DbType:="NVarChar(150)")> _
    Public Property A248() As String
        Get
            Return Me._A248
        End Get
        Set(ByVal value As String)
            ' A248 is checked for concurrency like the other NVarChar(150) columns.
            If (String.Equals(Me._A248, value) = False) Then
                Me.SendPropertyChanging()
                Me._A248 = value
                Me.SendPropertyChanged("A248")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable integer; Nothing is stored as NULL.
    ''' </summary>
    <Column(Storage:="_StatoArticolo", DbType:="Int")> _
    Public Property StatoArticolo() As Nullable(Of Integer)
        Get
            ' Returns an empty Nullable for a NULL column. Reading .Value then throws, so callers
            ' should test HasValue first.
            Return Me._StatoArticolo
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Nullable.Equals handles empty values without throwing, so Nothing to 0 and 0 to
            ' Nothing both count as changes.
            If (Me._StatoArticolo.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._StatoArticolo = value
                Me.SendPropertyChanged("StatoArticolo")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Bit NOT NULL mapped to Boolean, so it can never be NULL. A new Articolo holds False. LINQ to
    ''' SQL sends this value in every INSERT, so any database default on the column is never
    ''' applied.
    ''' </summary>
    <Column(Storage:="_Speciale", DbType:="Bit NOT NULL")> _
    Public Property Speciale() As Boolean
        Get
            ' Always True or False. Because the field is a Boolean, a loaded row cannot produce
            ' Nothing here.
            Return Me._Speciale
        End Get
        Set(ByVal value As Boolean)
            ' Plain Boolean comparison; only a real flip raises the events.
            If ((Me._Speciale = value)  _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Speciale = value
                Me.SendPropertyChanged("Speciale")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable string; Nothing is stored as NULL, and the 150-character limit is enforced only by
    ''' SQL Server.
    ''' </summary>
    <Column(Storage:="_CodiceBase", DbType:="NVarChar(150)")> _
    Public Property CodiceBase() As String
        Get
            ' A NULL CodiceBase reads as Nothing.
            Return Me._CodiceBase
        End Get
        Set(ByVal value As String)
            ' Ordinal comparison: "b1" to "B1" counts as a change to CodiceBase.
            If (String.Equals(Me._CodiceBase, value) = False) Then
                Me.SendPropertyChanging()
                Me._CodiceBase = value
                Me.SendPropertyChanged("CodiceBase")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The parent is held only as text. No association is mapped in this class, so reaching the
    ''' parent row takes a separate query, and no foreign key is checked here.
    ''' </summary>
    <Column(Storage:="_ArticoloPadre", DbType:="NVarChar(150)")> _
    Public Property ArticoloPadre() As String
        Get
            ' Returns the stored text. Resolving it to another Articolo is up to the caller.
            Return Me._ArticoloPadre
        End Get
        Set(ByVal value As String)
            ' Setting a value here does not check that any row with that key exists.
            If (String.Equals(Me._ArticoloPadre, value) = False) Then
                Me.SendPropertyChanging()
                Me._ArticoloPadre = value
                Me.SendPropertyChanged("ArticoloPadre")
            End If
        End Set
    End Property
    #End Region
    #Region "Change Notification Events"
    ''' <summary>
    ''' The DataContext subscribes to this event when it starts tracking an Articolo. An object
    ''' created with New and not yet attached has no subscriber.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    ''' <summary>
    ''' LINQ to SQL tracks changes through PropertyChanging. This event serves other listeners, such
    ''' as data binding.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Overridable, so a derived class can add behaviour. An override that never raises the event
    ''' stops the DataContext from seeing changes.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the backing delegate that Visual Basic creates for the
        ' PropertyChanging event. It is Nothing while no handler is attached, and then no
        ' notification is sent.
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = True) Then
            ' The DataContext uses the sender, Me, to find the tracked object and copy its
            ' original values. The shared argument with an empty name is enough for that.
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Called only after the field holds the new value, so a handler reading the property sees the
    ''' updated value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' When no handler is attached, the new field value is kept anyway and no notification is
        ' sent.
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = True) Then
            ' Unlike the changing notification, a new argument object is created per call, because
            ' each one carries the name of the property that changed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    #End Region
End Class

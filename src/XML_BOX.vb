''' <summary>
''' Maps the SQL Server tables dbo.XML_BOX and dbo.XML_BURNER to two LINQ to SQL entity classes,
''' each instance holding one row as plain strings. The two classes have the same shape: 41 private
''' string fields, one public property per field, and a Column attribute on each property. Each
''' attribute's Storage points at the backing field, so when a DataContext materialises a row, LINQ
''' to SQL writes the column value straight into the field and does not call the setter. The setters
''' only store a new value; they raise no notifications and keep no other state. Instances share
''' nothing, either with each other or across the two classes, and no call order is needed beyond
''' construction.
''' </summary>
<System.Data.Linq.Mapping.Table(Name:="dbo.XML_BOX")> _
Public Class XML_BOX

    ''' <summary>
    ''' Backing store for the BOX_Articolo column. The Column attribute below names it as Storage,
    ''' so rows loaded by LINQ to SQL are written here directly and skip the property setter. Any
    ''' logic later added to that setter will not run for loaded rows.
    ''' </summary>
    Private _BOX_Articolo As String

    ''' <summary>
    ''' Holds the BOX_Indice column. Like every column in this class it carries no IsPrimaryKey
    ''' flag, so nothing here marks it as identifying a row.
    ''' </summary>
    Private _BOX_Indice As String

    ''' <summary>
    ''' Holds the BOX_Etichetta column as a string. It is Nothing on a new instance and whenever the
    ''' database value is NULL.
    ''' </summary>
    Private _BOX_Etichetta As String

    ''' <summary>
    ''' Holds the BOX_FICHIER column. The class only stores this string; it never opens, checks or
    ''' reads anything through it.
    ''' </summary>
    Private _BOX_FICHIER As String

    ''' <summary>
    ''' First of nine separate LOGO fields numbered 1 to 9. They are not an array, so adding a tenth
    ''' slot means adding a field, a property and a Column attribute by hand.
    ''' </summary>
    Private _BOX_LOGO1 As String

    Private _BOX_LOGO2 As String

    Private _BOX_LOGO3 As String

    Private _BOX_LOGO4 As String

    Private _BOX_LOGO5 As String

    Private _BOX_LOGO6 As String

    Private _BOX_LOGO7 As String

    Private _BOX_LOGO8 As String

    Private _BOX_LOGO9 As String

    ''' <summary>
    ''' First of twenty separate TEXT fields numbered 1 to 20. Each one is mapped to its own
    ''' NVarChar(150) column.
    ''' </summary>
    Private _BOX_TEXT1 As String

    Private _BOX_TEXT2 As String

    Private _BOX_TEXT3 As String

    Private _BOX_TEXT4 As String

    Private _BOX_TEXT5 As String

    Private _BOX_TEXT6 As String

    Private _BOX_TEXT7 As String

    Private _BOX_TEXT8 As String

    Private _BOX_TEXT9 As String

    Private _BOX_TEXT10 As String

    Private _BOX_TEXT11 As String

    Private _BOX_TEXT12 As String

    Private _BOX_TEXT13 As String

    Private _BOX_TEXT14 As String

    Private _BOX_TEXT15 As String

    Private _BOX_TEXT16 As String

    Private _BOX_TEXT17 As String

    Private _BOX_TEXT18 As String

    Private _BOX_TEXT19 As String

    Private _BOX_TEXT20 As String

    ''' <summary>
    ''' Three TYPE/CALCUL pairs are declared interleaved (TYPE1, CALCUL1, TYPE2, …). Declaration
    ''' order has no effect on the mapping, because LINQ to SQL matches each property to its column
    ''' by name.
    ''' </summary>
    Private _BOX_TYPE1 As String

    Private _BOX_CALCUL1 As String

    Private _BOX_TYPE2 As String

    Private _BOX_CALCUL2 As String

    Private _BOX_TYPE3 As String

    Private _BOX_CALCUL3 As String

    ''' <summary>
    ''' The two MEMO fields are the only ones mapped to NVarChar(MAX) rather than NVarChar(150).
    ''' </summary>
    Private _BOX_MEMO1 As String

    Private _BOX_MEMO2 As String

    ''' <summary>
    ''' Empty constructor. LINQ to SQL needs a parameterless constructor to materialise rows. Every
    ''' field starts as Nothing, so each property of a new instance returns Nothing until it is set
    ''' or loaded.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' No Name is given, so the column name defaults to the property name, BOX_Articolo. CanBeNull
    ''' is not set, so it defaults to True for this String column. Because no property in this class
    ''' is marked IsPrimaryKey, LINQ to SQL can query rows of this type but will refuse inserts,
    ''' updates and deletes submitted through a DataContext.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_Articolo", DbType:="NVarChar(150)")> _
    Public Property BOX_Articolo() As String
        Get
            ' Returns the field unchanged. It gives Nothing when the database column was NULL, and
            ' the value is not trimmed or defaulted.
            Return Me._BOX_Articolo
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals compares ordinally and is case-sensitive, and it accepts
            ' Nothing on either side. Two Nothing values count as equal, so the field is left
            ' alone. Current "A1" with new "a1" is unequal, so "a1" is stored. Current Nothing
            ' with new "" is also unequal, so "" is stored.
            If String.Equals(Me._BOX_Articolo, value) = False Then
                Me._BOX_Articolo = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps BOX_Indice in the same way. The NVarChar(150) in DbType describes the column only; the
    ''' setter does not enforce it, so a 200-character string is held in memory as is.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_Indice", DbType:="NVarChar(150)")> _
    Public Property BOX_Indice() As String
        Get
            Return Me._BOX_Indice
        End Get
        Set(ByVal value As String)
            ' Equal-value guard, the same as in every setter in this class. Since the setter does
            ' nothing else, skipping an equal value leaves the object in the same state as
            ' assigning it.
            If String.Equals(Me._BOX_Indice, value) = False Then
                Me._BOX_Indice = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps BOX_Etichetta. Reading and writing this property touches only _BOX_Etichetta and
    ''' nothing else in the class.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_Etichetta", DbType:="NVarChar(150)")> _
    Public Property BOX_Etichetta() As String
        Get
            Return Me._BOX_Etichetta
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_Etichetta, value) = False Then
                Me._BOX_Etichetta = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps BOX_FICHIER. The setter accepts any string, including Nothing and "", with no format or
    ''' existence check.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_FICHIER", DbType:="NVarChar(150)")> _
    Public Property BOX_FICHIER() As String
        Get
            Return Me._BOX_FICHIER
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_FICHIER, value) = False Then
                Me._BOX_FICHIER = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' LOGO1 through LOGO9 all follow this pattern. Each property reads and writes only its own
    ''' numbered field, so setting LOGO1 never affects LOGO2.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO1", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO1() As String
        Get
            Return Me._BOX_LOGO1
        End Get
        Set(ByVal value As String)
            ' Ordinal, case-sensitive comparison. Changing only the letter case of a logo value
            ' counts as a change and is stored.
            If String.Equals(Me._BOX_LOGO1, value) = False Then
                Me._BOX_LOGO1 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO2", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO2() As String
        Get
            Return Me._BOX_LOGO2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_LOGO2, value) = False Then
                Me._BOX_LOGO2 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO3", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO3() As String
        Get
            Return Me._BOX_LOGO3
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_LOGO3, value) = False Then
                Me._BOX_LOGO3 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO4", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO4() As String
        Get
            Return Me._BOX_LOGO4
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_LOGO4, value) = False Then
                Me._BOX_LOGO4 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO5", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO5() As String
        Get
            Return Me._BOX_LOGO5
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_LOGO5, value) = False Then
                Me._BOX_LOGO5 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO6", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO6() As String
        Get
            Return Me._BOX_LOGO6
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_LOGO6, value) = False Then
                Me._BOX_LOGO6 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO7", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO7() As String
        Get
            Return Me._BOX_LOGO7
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_LOGO7, value) = False Then
                Me._BOX_LOGO7 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO8", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO8() As String
        Get
            Return Me._BOX_LOGO8
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_LOGO8, value) = False Then
                Me._BOX_LOGO8 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last logo slot. Its Storage string must match the field name _BOX_LOGO9 exactly, or LINQ to
    ''' SQL fails when it builds the mapping.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_LOGO9", DbType:="NVarChar(150)")> _
    Public Property BOX_LOGO9() As String
        Get
            Return Me._BOX_LOGO9
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_LOGO9, value) = False Then
                Me._BOX_LOGO9 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' TEXT1 through TEXT20 repeat the LOGO pattern with their own fields. Each is an independent
    ''' NVarChar(150) column that nullable by default.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT1", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT1() As String
        Get
            Return Me._BOX_TEXT1
        End Get
        Set(ByVal value As String)
            ' Nothing compared with Nothing is equal, so clearing an already empty TEXT slot
            ' leaves it unchanged.
            If String.Equals(Me._BOX_TEXT1, value) = False Then
                Me._BOX_TEXT1 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT2", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT2() As String
        Get
            Return Me._BOX_TEXT2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT2, value) = False Then
                Me._BOX_TEXT2 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT3", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT3() As String
        Get
            Return Me._BOX_TEXT3
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT3, value) = False Then
                Me._BOX_TEXT3 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT4", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT4() As String
        Get
            Return Me._BOX_TEXT4
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT4, value) = False Then
                Me._BOX_TEXT4 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT5", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT5() As String
        Get
            Return Me._BOX_TEXT5
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT5, value) = False Then
                Me._BOX_TEXT5 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT6", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT6() As String
        Get
            Return Me._BOX_TEXT6
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT6, value) = False Then
                Me._BOX_TEXT6 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT7", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT7() As String
        Get
            Return Me._BOX_TEXT7
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT7, value) = False Then
                Me._BOX_TEXT7 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT8", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT8() As String
        Get
            Return Me._BOX_TEXT8
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT8, value) = False Then
                Me._BOX_TEXT8 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT9", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT9() As String
        Get
            Return Me._BOX_TEXT9
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT9, value) = False Then
                Me._BOX_TEXT9 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' TEXT10 sits in the middle of the series. Numbering is part of the name only, and no code
    ''' iterates over the slots by index.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT10", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT10() As String
        Get
            Return Me._BOX_TEXT10
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT10, value) = False Then
                Me._BOX_TEXT10 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT11", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT11() As String
        Get
            Return Me._BOX_TEXT11
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT11, value) = False Then
                Me._BOX_TEXT11 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT12", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT12() As String
        Get
            Return Me._BOX_TEXT12
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT12, value) = False Then
                Me._BOX_TEXT12 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT13", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT13() As String
        Get
            Return Me._BOX_TEXT13
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT13, value) = False Then
                Me._BOX_TEXT13 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT14", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT14() As String
        Get
            Return Me._BOX_TEXT14
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT14, value) = False Then
                Me._BOX_TEXT14 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT15", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT15() As String
        Get
            Return Me._BOX_TEXT15
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT15, value) = False Then
                Me._BOX_TEXT15 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT16", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT16() As String
        Get
            Return Me._BOX_TEXT16
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT16, value) = False Then
                Me._BOX_TEXT16 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT17", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT17() As String
        Get
            Return Me._BOX_TEXT17
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT17, value) = False Then
                Me._BOX_TEXT17 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT18", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT18() As String
        Get
            Return Me._BOX_TEXT18
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT18, value) = False Then
                Me._BOX_TEXT18 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT19", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT19() As String
        Get
            Return Me._BOX_TEXT19
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT19, value) = False Then
                Me._BOX_TEXT19 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last TEXT slot. As with the others, the class does not limit length or content beyond what
    ''' the column type declares.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TEXT20", DbType:="NVarChar(150)")> _
    Public Property BOX_TEXT20() As String
        Get
            Return Me._BOX_TEXT20
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TEXT20, value) = False Then
                Me._BOX_TEXT20 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' TYPE1 is declared next to CALCUL1, but no code in this class links the two. Setting one
    ''' never changes or validates the other.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TYPE1", DbType:="NVarChar(150)")> _
    Public Property BOX_TYPE1() As String
        Get
            Return Me._BOX_TYPE1
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TYPE1, value) = False Then
                Me._BOX_TYPE1 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' CALCUL1 is stored and mapped as text, not as a number. The class does no parsing or
    ''' evaluation, so any numeric use of it has to convert the string.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_CALCUL1", DbType:="NVarChar(150)")> _
    Public Property BOX_CALCUL1() As String
        Get
            Return Me._BOX_CALCUL1
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_CALCUL1, value) = False Then
                Me._BOX_CALCUL1 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Second TYPE slot, mapped like TYPE1. It is independent of TYPE1 and of CALCUL2.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TYPE2", DbType:="NVarChar(150)")> _
    Public Property BOX_TYPE2() As String
        Get
            Return Me._BOX_TYPE2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TYPE2, value) = False Then
                Me._BOX_TYPE2 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BOX_CALCUL2", DbType:="NVarChar(150)")> _
    Public Property BOX_CALCUL2() As String
        Get
            Return Me._BOX_CALCUL2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_CALCUL2, value) = False Then
                Me._BOX_CALCUL2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Third and last TYPE slot. There is no fourth pair, so an extra pair would need two new
    ''' fields, two properties and two attributes.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_TYPE3", DbType:="NVarChar(150)")> _
    Public Property BOX_TYPE3() As String
        Get
            Return Me._BOX_TYPE3
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_TYPE3, value) = False Then
                Me._BOX_TYPE3 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' CALCUL3 is kept as NVarChar(150) text, like the other CALCUL columns.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_CALCUL3", DbType:="NVarChar(150)")> _
    Public Property BOX_CALCUL3() As String
        Get
            Return Me._BOX_CALCUL3
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_CALCUL3, value) = False Then
                Me._BOX_CALCUL3 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' MEMO1 is mapped to NVarChar(MAX), so unlike the other columns it can hold long text. The
    ''' setter applies the same equal-value guard regardless of length.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_MEMO1", DbType:="NVarChar(MAX)")> _
    Public Property BOX_MEMO1() As String
        Get
            Return Me._BOX_MEMO1
        End Get
        Set(ByVal value As String)
            ' String.Equals compares long memo strings character by character, so the cost of this
            ' check grows with the text length.
            If String.Equals(Me._BOX_MEMO1, value) = False Then
                Me._BOX_MEMO1 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' MEMO2 is the last column of dbo.XML_BOX. Its mapping is the same as MEMO1.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BOX_MEMO2", DbType:="NVarChar(MAX)")> _
    Public Property BOX_MEMO2() As String
        Get
            Return Me._BOX_MEMO2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BOX_MEMO2, value) = False Then
                Me._BOX_MEMO2 = value
            End If
        End Set
    End Property


End Class


''' <summary>
''' Mapping for dbo.XML_BURNER with the same 41-column layout as XML_BOX, using a BUR_ prefix in
''' place of BOX_. The classes share no base type or code, so a change made to one is not reflected
''' in the other.
''' </summary>
<System.Data.Linq.Mapping.Table(Name:="dbo.XML_BURNER")> _
Public Class XML_BURNER

    ''' <summary>
    ''' Backing store for BUR_Articolo. It is named as Storage below, so loaded rows are written
    ''' here directly and skip the setter.
    ''' </summary>
    Private _BUR_Articolo As String

    ''' <summary>
    ''' Holds BUR_Indice. Like every column of this class it has no key flag.
    ''' </summary>
    Private _BUR_Indice As String

    Private _BUR_Etichetta As String

    Private _BUR_FICHIER As String

    ''' <summary>
    ''' First of nine separate BUR LOGO fields numbered 1 to 9. Each maps to its own column rather
    ''' than to a collection.
    ''' </summary>
    Private _BUR_LOGO1 As String

    Private _BUR_LOGO2 As String

    Private _BUR_LOGO3 As String

    Private _BUR_LOGO4 As String

    Private _BUR_LOGO5 As String

    Private _BUR_LOGO6 As String

    Private _BUR_LOGO7 As String

    Private _BUR_LOGO8 As String

    Private _BUR_LOGO9 As String

    ''' <summary>
    ''' First of twenty separate BUR TEXT fields, each mapped to an NVarChar(150) column.
    ''' </summary>
    Private _BUR_TEXT1 As String

    Private _BUR_TEXT2 As String

    Private _BUR_TEXT3 As String

    Private _BUR_TEXT4 As String

    Private _BUR_TEXT5 As String

    Private _BUR_TEXT6 As String

    Private _BUR_TEXT7 As String

    Private _BUR_TEXT8 As String

    Private _BUR_TEXT9 As String

    Private _BUR_TEXT10 As String

    Private _BUR_TEXT11 As String

    Private _BUR_TEXT12 As String

    Private _BUR_TEXT13 As String

    Private _BUR_TEXT14 As String

    Private _BUR_TEXT15 As String

    Private _BUR_TEXT16 As String

    Private _BUR_TEXT17 As String

    Private _BUR_TEXT18 As String

    Private _BUR_TEXT19 As String

    Private _BUR_TEXT20 As String

    ''' <summary>
    ''' The three BUR TYPE/CALCUL pairs are interleaved in declaration order. Columns are matched by
    ''' property name, so this order does not affect the mapping.
    ''' </summary>
    Private _BUR_TYPE1 As String

    Private _BUR_CALCUL1 As String

    Private _BUR_TYPE2 As String

    Private _BUR_CALCUL2 As String

    Private _BUR_TYPE3 As String

    Private _BUR_CALCUL3 As String

    ''' <summary>
    ''' The BUR MEMO fields are the only ones in this class mapped to NVarChar(MAX).
    ''' </summary>
    Private _BUR_MEMO1 As String

    Private _BUR_MEMO2 As String

    ''' <summary>
    ''' Empty parameterless constructor, used by LINQ to SQL when it materialises rows. All fields
    ''' start as Nothing.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' The column name defaults to the property name BUR_Articolo, and CanBeNull defaults to True.
    ''' With no IsPrimaryKey anywhere in the class, rows can be queried, but LINQ to SQL rejects
    ''' inserts, updates and deletes for this type.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_Articolo", DbType:="NVarChar(150)")> _
    Public Property BUR_Articolo() As String
        Get
            ' Returns the field as stored. It is Nothing for a NULL column or an untouched new
            ' instance.
            Return Me._BUR_Articolo
        End Get
        Set(ByVal value As String)
            ' Ordinal, case-sensitive guard that treats Nothing as equal only to Nothing. "B"
            ' replacing "b" is stored, while Nothing replacing Nothing is skipped.
            If String.Equals(Me._BUR_Articolo, value) = False Then
                Me._BUR_Articolo = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_Indice", DbType:="NVarChar(150)")> _
    Public Property BUR_Indice() As String
        Get
            Return Me._BUR_Indice
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_Indice, value) = False Then
                Me._BUR_Indice = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_Etichetta", DbType:="NVarChar(150)")> _
    Public Property BUR_Etichetta() As String
        Get
            Return Me._BUR_Etichetta
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_Etichetta, value) = False Then
                Me._BUR_Etichetta = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps BUR_FICHIER as a plain string. The class does no checking of its value.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_FICHIER", DbType:="NVarChar(150)")> _
    Public Property BUR_FICHIER() As String
        Get
            Return Me._BUR_FICHIER
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_FICHIER, value) = False Then
                Me._BUR_FICHIER = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' BUR_LOGO1 through BUR_LOGO9 each read and write only their own field, in the same way as the
    ''' BOX logo properties.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO1", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO1() As String
        Get
            Return Me._BUR_LOGO1
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO1, value) = False Then
                Me._BUR_LOGO1 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO2", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO2() As String
        Get
            Return Me._BUR_LOGO2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO2, value) = False Then
                Me._BUR_LOGO2 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO3", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO3() As String
        Get
            Return Me._BUR_LOGO3
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO3, value) = False Then
                Me._BUR_LOGO3 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO4", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO4() As String
        Get
            Return Me._BUR_LOGO4
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO4, value) = False Then
                Me._BUR_LOGO4 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO5", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO5() As String
        Get
            Return Me._BUR_LOGO5
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO5, value) = False Then
                Me._BUR_LOGO5 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO6", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO6() As String
        Get
            Return Me._BUR_LOGO6
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO6, value) = False Then
                Me._BUR_LOGO6 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO7", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO7() As String
        Get
            Return Me._BUR_LOGO7
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO7, value) = False Then
                Me._BUR_LOGO7 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO8", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO8() As String
        Get
            Return Me._BUR_LOGO8
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO8, value) = False Then
                Me._BUR_LOGO8 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_LOGO9", DbType:="NVarChar(150)")> _
    Public Property BUR_LOGO9() As String
        Get
            Return Me._BUR_LOGO9
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_LOGO9, value) = False Then
                Me._BUR_LOGO9 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' BUR_TEXT1 through BUR_TEXT20 follow the same independent-slot pattern. The NVarChar(150)
    ''' length is not checked when a value is set.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT1", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT1() As String
        Get
            Return Me._BUR_TEXT1
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT1, value) = False Then
                Me._BUR_TEXT1 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT2", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT2() As String
        Get
            Return Me._BUR_TEXT2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT2, value) = False Then
                Me._BUR_TEXT2 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT3", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT3() As String
        Get
            Return Me._BUR_TEXT3
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT3, value) = False Then
                Me._BUR_TEXT3 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT4", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT4() As String
        Get
            Return Me._BUR_TEXT4
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT4, value) = False Then
                Me._BUR_TEXT4 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT5", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT5() As String
        Get
            Return Me._BUR_TEXT5
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT5, value) = False Then
                Me._BUR_TEXT5 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT6", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT6() As String
        Get
            Return Me._BUR_TEXT6
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT6, value) = False Then
                Me._BUR_TEXT6 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT7", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT7() As String
        Get
            Return Me._BUR_TEXT7
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT7, value) = False Then
                Me._BUR_TEXT7 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT8", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT8() As String
        Get
            Return Me._BUR_TEXT8
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT8, value) = False Then
                Me._BUR_TEXT8 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT9", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT9() As String
        Get
            Return Me._BUR_TEXT9
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT9, value) = False Then
                Me._BUR_TEXT9 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' BUR_TEXT10 is the midpoint of the text series. Nothing in the class relates the slots to
    ''' each other by index.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT10", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT10() As String
        Get
            Return Me._BUR_TEXT10
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT10, value) = False Then
                Me._BUR_TEXT10 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT11", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT11() As String
        Get
            Return Me._BUR_TEXT11
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT11, value) = False Then
                Me._BUR_TEXT11 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT12", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT12() As String
        Get
            Return Me._BUR_TEXT12
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT12, value) = False Then
                Me._BUR_TEXT12 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT13", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT13() As String
        Get
            Return Me._BUR_TEXT13
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT13, value) = False Then
                Me._BUR_TEXT13 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT14", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT14() As String
        Get
            Return Me._BUR_TEXT14
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT14, value) = False Then
                Me._BUR_TEXT14 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT15", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT15() As String
        Get
            Return Me._BUR_TEXT15
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT15, value) = False Then
                Me._BUR_TEXT15 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT16", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT16() As String
        Get
            Return Me._BUR_TEXT16
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT16, value) = False Then
                Me._BUR_TEXT16 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT17", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT17() As String
        Get
            Return Me._BUR_TEXT17
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT17, value) = False Then
                Me._BUR_TEXT17 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT18", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT18() As String
        Get
            Return Me._BUR_TEXT18
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT18, value) = False Then
                Me._BUR_TEXT18 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT19", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT19() As String
        Get
            Return Me._BUR_TEXT19
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT19, value) = False Then
                Me._BUR_TEXT19 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last BUR text slot. Its Storage name must match _BUR_TEXT20 exactly for the mapping to load.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TEXT20", DbType:="NVarChar(150)")> _
    Public Property BUR_TEXT20() As String
        Get
            Return Me._BUR_TEXT20
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TEXT20, value) = False Then
                Me._BUR_TEXT20 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' BUR_TYPE1 is unrelated in code to BUR_CALCUL1. Each property stores only its own value.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TYPE1", DbType:="NVarChar(150)")> _
    Public Property BUR_TYPE1() As String
        Get
            Return Me._BUR_TYPE1
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TYPE1, value) = False Then
                Me._BUR_TYPE1 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' BUR_CALCUL1 is mapped as text, so the class never interprets it as a number.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_CALCUL1", DbType:="NVarChar(150)")> _
    Public Property BUR_CALCUL1() As String
        Get
            Return Me._BUR_CALCUL1
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_CALCUL1, value) = False Then
                Me._BUR_CALCUL1 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TYPE2", DbType:="NVarChar(150)")> _
    Public Property BUR_TYPE2() As String
        Get
            Return Me._BUR_TYPE2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TYPE2, value) = False Then
                Me._BUR_TYPE2 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_CALCUL2", DbType:="NVarChar(150)")> _
    Public Property BUR_CALCUL2() As String
        Get
            Return Me._BUR_CALCUL2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_CALCUL2, value) = False Then
                Me._BUR_CALCUL2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Third and last BUR TYPE slot, mapped as NVarChar(150) text like the others.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_TYPE3", DbType:="NVarChar(150)")> _
    Public Property BUR_TYPE3() As String
        Get
            Return Me._BUR_TYPE3
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_TYPE3, value) = False Then
                Me._BUR_TYPE3 = value
            End If
        End Set
    End Property

    <System.Data.Linq.Mapping.Column(Storage:="_BUR_CALCUL3", DbType:="NVarChar(150)")> _
    Public Property BUR_CALCUL3() As String
        Get
            Return Me._BUR_CALCUL3
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_CALCUL3, value) = False Then
                Me._BUR_CALCUL3 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' BUR_MEMO1 uses NVarChar(MAX) for long text, while the setter keeps the same ordinal equality
    ''' guard.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_MEMO1", DbType:="NVarChar(MAX)")> _
    Public Property BUR_MEMO1() As String
        Get
            Return Me._BUR_MEMO1
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_MEMO1, value) = False Then
                Me._BUR_MEMO1 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' BUR_MEMO2 is the final column of dbo.XML_BURNER, with the same mapping as BUR_MEMO1.
    ''' </summary>
    <System.Data.Linq.Mapping.Column(Storage:="_BUR_MEMO2", DbType:="NVarChar(MAX)")> _
    Public Property BUR_MEMO2() As String
        Get
            Return Me._BUR_MEMO2
        End Get
        Set(ByVal value As String)
            If String.Equals(Me._BUR_MEMO2, value) = False Then
                Me._BUR_MEMO2 = value
            End If
        End Set
    End Property


End Class

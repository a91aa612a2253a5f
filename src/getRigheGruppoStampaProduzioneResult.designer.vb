Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Public Class getRigheGruppoStampaProduzioneResult
	
	Private _ID As Integer
	
	Private _IDUtente As Integer
	
	Private _P001 As String
	
	Private _P002 As String
	
	Private _P003 As String
	
	Private _P004 As String
	
	Private _P005 As String
	
	Private _P006 As String
	
	Private _P007 As String
	
	Private _P008 As String
	
	Private _P009 As String
	
	Private _P010 As String
	
	Private _P011 As String
	
	Private _P012 As String
	
	Private _P013 As String
	
	Private _P014 As String
	
	Private _P015 As String
	
	Private _P016 As String
	
	Private _P017 As String
	
	Private _P018 As String
	
	Private _P019 As String
	
	Private _P020 As String
	
	Private _P021 As String
	
	Private _P022 As String
	
	Private _P023 As String
	
	Private _P024 As String
	
	Private _P025 As String
	
	Private _P026 As String
	
	Private _P027 As String
	
	Private _P028 As String
	
	Private _P029 As String
	
	Private _P030 As String
	
	Private _P031 As String
	
	Private _P032 As String
	
	Private _P033 As String
	
	Private _P034 As String
	
	Private _P035 As String
	
	Private _P036 As String
	
	Private _P037 As String
	
	Private _P038 As String
	
	Private _P039 As String
	
	Private _P040 As String
	
	Private _P041 As String
	
	Private _P042 As String
	
	Private _P043 As String
	
	Private _P044 As String
	
	Private _P045 As String
	
	Private _P046 As String
	
	Private _P047 As String
	
	Private _P048 As String
	
	Private _P049 As String
	
	Private _P050 As String
	
	Private _P051 As String
	
	Private _P052 As String
	
	Private _P053 As String
	
	Private _P054 As String
	
	Private _P055 As String
	
	Private _P056 As String
	
	Private _P057 As String
	
	Private _P058 As String
	
	Private _P059 As String
	
	Private _P060 As String
	
	Private _P061 As String
	
	Private _P062 As String
	
	Private _P063 As String
	
	Private _P064 As String
	
	Private _P065 As String
	
	Private _P066 As String
	
	Private _P067 As String
	
	Private _P068 As String
	
	Private _P069 As String
	
	Private _P070 As String
	
	Private _P071 As String
	
	Private _P072 As String
	
	Private _P073 As String
	
	Private _P074 As String
	
	Private _P075 As String
	
	Private _P076 As String
	
	Private _P077 As String
	
	Private _P078 As String
	
	Private _P079 As String
	
	Private _P080 As String
	
	Private _P081 As String
	
	Private _P082 As String
	
	Private _P083 As String
	
	Private _P084 As String
	
	Private _P085 As String
	
	Private _P086 As String
	
	Private _P087 As String
	
	Private _P088 As String
	
	Private _P089 As String
	
	Private _P090 As String
	
	Private _P091 As String
	
	Private _P092 As String
	
	Private _P093 As String
	
	Private _P094 As String
	
	Private _P095 As String
	
	Private _P096 As String
	
	Private _P097 As String
	
	Private _P098 As String
	
	Private _P099 As String
	
	Private _P100 As String
	
	Private _P101 As String
	
	Private _P102 As String
	
	Private _P103 As String
	
	Private _P104 As String
	
	Private _P105 As String
	
	Private _P106 As String
	
	Private _P107 As String
	
	Private _P108 As String
	
	Private _P109 As String
	
	Private _P110 As String
	
	Private _P111 As String
	
	Private _P112 As String
	
	Private _P113 As String
	
	Private _P114 As String
	
	Private _P115 As String
	
	Private _P116 As String
	
	Private _P117 As String
	
	Private _P118 As String
	
	Private _P119 As String
	
	Private _P120 As String
	
	Private _P121 As String
	
	Private _P122 As String
	
	Private _P123 As String
	
	Private _P124 As String
	
	Private _P125 As String
	
	Private _P126 As String
	
	Private _P127 As String
	
	Private _P128 As String
	
	Private _P129 As String
	
	Private _P130 As String
	
	Private _P131 As String
	
	Private _P132 As String
	
	Private _P133 As String
	
	Private _P134 As String
	
	Private _P135 As String
	
	Private _P136 As String
	
	Private _P137 As String
	
	Private _P138 As String
	
	Private _P139 As String
	
	Private _P140 As String
	
	Private _P141 As String
	
	Private _P142 As String
	
	Private _P143 As String
	
	Private _P144 As String
	
	Private _P145 As String
	
	Private _P146 As String
	
	Private _P147 As String
	
	Private _P148 As String
	
	Private _P149 As String
	
	Private _P150 As String
	
	Private _P151 As String
	
	Private _P152 As String
	
	Private _P153 As String
	
	Private _P154 As String
	
	Private _P155 As String
	
	Private _P156 As String
	
	Private _P157 As String
	
	Private _P158 As String
	
	Private _P159 As String
	
	Private _P160 As String
	
	Private _P161 As String
	
	Private _P162 As String
	
	Private _P163 As String
	
	Private _P164 As String
	
	Private _P165 As String
	
	Private _P166 As String
	
	Private _P167 As String
	
	Private _P168 As String
	
	Private _P169 As String
	
	Private _P170 As String
	
	Private _P171 As String
	
	Private _P172 As String
	
	Private _P173 As String
	
	Private _P174 As String
	
	Private _P175 As String
	
	Private _P176 As String
	
	Private _P177 As String
	
	Private _P178 As String
	
	Private _P179 As String
	
	Private _P180 As String
	
	Private _P181 As String
	
	Private _P182 As String
	
	Private _P183 As String
	
	Private _P184 As String
	
	Private _P185 As String
	
	Private _P186 As String
	
	Private _P187 As String
	
	Private _P188 As String
	
	Private _P189 As String
	
	Private _P190 As String
	
	Private _P191 As String
	
	Private _P192 As String
	
	Private _P193 As String
	
	Private _P194 As String
	
	Private _P195 As String
	
	Private _P196 As String
	
	Private _P197 As String
	
	Private _P198 As String
	
	Private _P199 As String
	
	Private _Formato As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", DbType:="Int NOT NULL")>  _
	Public Property ID() As Integer
		Get
			Return Me._ID
		End Get
		Set
			If ((Me._ID = value)  _
						= false) Then
				Me._ID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDUtente", DbType:="Int NOT NULL")>  _
	Public Property IDUtente() As Integer
		Get
			Return Me._IDUtente
		End Get
		Set
			If ((Me._IDUtente = value)  _
						= false) Then
				Me._IDUtente = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P001", DbType:="NVarChar(50)")>  _
	Public Property P001() As String
		Get
			Return Me._P001
		End Get
		Set
			If (String.Equals(Me._P001, value) = false) Then
				Me._P001 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P002", DbType:="NVarChar(50)")>  _
	Public Property P002() As String
		Get
			Return Me._P002
		End Get
		Set
			If (String.Equals(Me._P002, value) = false) Then
				Me._P002 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P003", DbType:="NVarChar(50)")>  _
	Public Property P003() As String
		Get
			Return Me._P003
		End Get
		Set
			If (String.Equals(Me._P003, value) = false) Then
				Me._P003 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P004", DbType:="NVarChar(50)")>  _
	Public Property P004() As String
		Get
			Return Me._P004
		End Get
		Set
			If (String.Equals(Me._P004, value) = false) Then
				Me._P004 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P005", DbType:="NVarChar(50)")>  _
	Public Property P005() As String
		Get
			Return Me._P005
		End Get
		Set
			If (String.Equals(Me._P005, value) = false) Then
				Me._P005 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P006", DbType:="NVarChar(50)")>  _
	Public Property P006() As String
		Get
			Return Me._P006
		End Get
		Set
			If (String.Equals(Me._P006, value) = false) Then
				Me._P006 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P007", DbType:="NVarChar(50)")>  _
	Public Property P007() As String
		Get
			Return Me._P007
		End Get
		Set
			If (String.Equals(Me._P007, value) = false) Then
				Me._P007 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P008", DbType:="NVarChar(50)")>  _
	Public Property P008() As String
		Get
			Return Me._P008
		End Get
		Set
			If (String.Equals(Me._P008, value) = false) Then
				Me._P008 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P009", DbType:="NVarChar(50)")>  _
	Public Property P009() As String
		Get
			Return Me._P009
		End Get
		Set
			If (String.Equals(Me._P009, value) = false) Then
				Me._P009 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P010", DbType:="NVarChar(50)")>  _
	Public Property P010() As String
		Get
			Return Me._P010
		End Get
		Set
			If (String.Equals(Me._P010, value) = false) Then
				Me._P010 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P011", DbType:="NVarChar(50)")>  _
	Public Property P011() As String
		Get
			Return Me._P011
		End Get
		Set
			If (String.Equals(Me._P011, value) = false) Then
				Me._P011 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P012", DbType:="NVarChar(50)")>  _
	Public Property P012() As String
		Get
			Return Me._P012
		End Get
		Set
			If (String.Equals(Me._P012, value) = false) Then
				Me._P012 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P013", DbType:="NVarChar(50)")>  _
	Public Property P013() As String
		Get
			Return Me._P013
		End Get
		Set
			If (String.Equals(Me._P013, value) = false) Then
				Me._P013 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P014", DbType:="NVarChar(50)")>  _
	Public Property P014() As String
		Get
			Return Me._P014
		End Get
		Set
			If (String.Equals(Me._P014, value) = false) Then
				Me._P014 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P015", DbType:="NVarChar(50)")>  _
	Public Property P015() As String
		Get
			Return Me._P015
		End Get
		Set
			If (String.Equals(Me._P015, value) = false) Then
				Me._P015 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P016", DbType:="NVarChar(50)")>  _
	Public Property P016() As String
		Get
			Return Me._P016
		End Get
		Set
			If (String.Equals(Me._P016, value) = false) Then
				Me._P016 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P017", DbType:="NVarChar(50)")>  _
	Public Property P017() As String
		Get
			Return Me._P017
		End Get
		Set
			If (String.Equals(Me._P017, value) = false) Then
				Me._P017 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P018", DbType:="NVarChar(50)")>  _
	Public Property P018() As String
		Get
			Return Me._P018
		End Get
		Set
			If (String.Equals(Me._P018, value) = false) Then
				Me._P018 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P019", DbType:="NVarChar(50)")>  _
	Public Property P019() As String
		Get
			Return Me._P019
		End Get
		Set
			If (String.Equals(Me._P019, value) = false) Then
				Me._P019 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P020", DbType:="NVarChar(50)")>  _
	Public Property P020() As String
		Get
			Return Me._P020
		End Get
		Set
			If (String.Equals(Me._P020, value) = false) Then
				Me._P020 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P021", DbType:="NVarChar(50)")>  _
	Public Property P021() As String
		Get
			Return Me._P021
		End Get
		Set
			If (String.Equals(Me._P021, value) = false) Then
				Me._P021 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P022", DbType:="NVarChar(50)")>  _
	Public Property P022() As String
		Get
			Return Me._P022
		End Get
		Set
			If (String.Equals(Me._P022, value) = false) Then
				Me._P022 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P023", DbType:="NVarChar(50)")>  _
	Public Property P023() As String
		Get
			Return Me._P023
		End Get
		Set
			If (String.Equals(Me._P023, value) = false) Then
				Me._P023 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P024", DbType:="NVarChar(50)")>  _
	Public Property P024() As String
		Get
			Return Me._P024
		End Get
		Set
			If (String.Equals(Me._P024, value) = false) Then
				Me._P024 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P025", DbType:="NVarChar(50)")>  _
	Public Property P025() As String
		Get
			Return Me._P025
		End Get
		Set
			If (String.Equals(Me._P025, value) = false) Then
				Me._P025 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P026", DbType:="NVarChar(50)")>  _
	Public Property P026() As String
		Get
			Return Me._P026
		End Get
		Set
			If (String.Equals(Me._P026, value) = false) Then
				Me._P026 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P027", DbType:="NVarChar(50)")>  _
	Public Property P027() As String
		Get
			Return Me._P027
		End Get
		Set
			If (String.Equals(Me._P027, value) = false) Then
				Me._P027 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P028", DbType:="NVarChar(50)")>  _
	Public Property P028() As String
		Get
			Return Me._P028
		End Get
		Set
			If (String.Equals(Me._P028, value) = false) Then
				Me._P028 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P029", DbType:="NVarChar(50)")>  _
	Public Property P029() As String
		Get
			Return Me._P029
		End Get
		Set
			If (String.Equals(Me._P029, value) = false) Then
				Me._P029 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P030", DbType:="NVarChar(50)")>  _
	Public Property P030() As String
		Get
			Return Me._P030
		End Get
		Set
			If (String.Equals(Me._P030, value) = false) Then
				Me._P030 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P031", DbType:="NVarChar(50)")>  _
	Public Property P031() As String
		Get
			Return Me._P031
		End Get
		Set
			If (String.Equals(Me._P031, value) = false) Then
				Me._P031 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P032", DbType:="NVarChar(50)")>  _
	Public Property P032() As String
		Get
			Return Me._P032
		End Get
		Set
			If (String.Equals(Me._P032, value) = false) Then
				Me._P032 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P033", DbType:="NVarChar(50)")>  _
	Public Property P033() As String
		Get
			Return Me._P033
		End Get
		Set
			If (String.Equals(Me._P033, value) = false) Then
				Me._P033 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P034", DbType:="NVarChar(50)")>  _
	Public Property P034() As String
		Get
			Return Me._P034
		End Get
		Set
			If (String.Equals(Me._P034, value) = false) Then
				Me._P034 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P035", DbType:="NVarChar(50)")>  _
	Public Property P035() As String
		Get
			Return Me._P035
		End Get
		Set
			If (String.Equals(Me._P035, value) = false) Then
				Me._P035 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P036", DbType:="NVarChar(50)")>  _
	Public Property P036() As String
		Get
			Return Me._P036
		End Get
		Set
			If (String.Equals(Me._P036, value) = false) Then
				Me._P036 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P037", DbType:="NVarChar(50)")>  _
	Public Property P037() As String
		Get
			Return Me._P037
		End Get
		Set
			If (String.Equals(Me._P037, value) = false) Then
				Me._P037 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P038", DbType:="NVarChar(50)")>  _
	Public Property P038() As String
		Get
			Return Me._P038
		End Get
		Set
			If (String.Equals(Me._P038, value) = false) Then
				Me._P038 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P039", DbType:="NVarChar(50)")>  _
	Public Property P039() As String
		Get
			Return Me._P039
		End Get
		Set
			If (String.Equals(Me._P039, value) = false) Then
				Me._P039 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P040", DbType:="NVarChar(50)")>  _
	Public Property P040() As String
		Get
			Return Me._P040
		End Get
		Set
			If (String.Equals(Me._P040, value) = false) Then
				Me._P040 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P041", DbType:="NVarChar(50)")>  _
	Public Property P041() As String
		Get
			Return Me._P041
		End Get
		Set
			If (String.Equals(Me._P041, value) = false) Then
				Me._P041 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P042", DbType:="NVarChar(50)")>  _
	Public Property P042() As String
		Get
			Return Me._P042
		End Get
		Set
			If (String.Equals(Me._P042, value) = false) Then
				Me._P042 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P043", DbType:="NVarChar(50)")>  _
	Public Property P043() As String
		Get
			Return Me._P043
		End Get
		Set
			If (String.Equals(Me._P043, value) = false) Then
				Me._P043 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P044", DbType:="NVarChar(50)")>  _
	Public Property P044() As String
		Get
			Return Me._P044
		End Get
		Set
			If (String.Equals(Me._P044, value) = false) Then
				Me._P044 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P045", DbType:="NVarChar(50)")>  _
	Public Property P045() As String
		Get
			Return Me._P045
		End Get
		Set
			If (String.Equals(Me._P045, value) = false) Then
				Me._P045 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P046", DbType:="NVarChar(50)")>  _
	Public Property P046() As String
		Get
			Return Me._P046
		End Get
		Set
			If (String.Equals(Me._P046, value) = false) Then
				Me._P046 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P047", DbType:="NVarChar(50)")>  _
	Public Property P047() As String
		Get
			Return Me._P047
		End Get
		Set
			If (String.Equals(Me._P047, value) = false) Then
				Me._P047 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P048", DbType:="NVarChar(50)")>  _
	Public Property P048() As String
		Get
			Return Me._P048
		End Get
		Set
			If (String.Equals(Me._P048, value) = false) Then
				Me._P048 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P049", DbType:="NVarChar(50)")>  _
	Public Property P049() As String
		Get
			Return Me._P049
		End Get
		Set
			If (String.Equals(Me._P049, value) = false) Then
				Me._P049 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P050", DbType:="NVarChar(50)")>  _
	Public Property P050() As String
		Get
			Return Me._P050
		End Get
		Set
			If (String.Equals(Me._P050, value) = false) Then
				Me._P050 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P051", DbType:="NVarChar(50)")>  _
	Public Property P051() As String
		Get
			Return Me._P051
		End Get
		Set
			If (String.Equals(Me._P051, value) = false) Then
				Me._P051 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P052", DbType:="NVarChar(50)")>  _
	Public Property P052() As String
		Get
			Return Me._P052
		End Get
		Set
			If (String.Equals(Me._P052, value) = false) Then
				Me._P052 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P053", DbType:="NVarChar(50)")>  _
	Public Property P053() As String
		Get
			Return Me._P053
		End Get
		Set
			If (String.Equals(Me._P053, value) = false) Then
				Me._P053 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P054", DbType:="NVarChar(50)")>  _
	Public Property P054() As String
		Get
			Return Me._P054
		End Get
		Set
			If (String.Equals(Me._P054, value) = false) Then
				Me._P054 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P055", DbType:="NVarChar(50)")>  _
	Public Property P055() As String
		Get
			Return Me._P055
		End Get
		Set
			If (String.Equals(Me._P055, value) = false) Then
				Me._P055 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P056", DbType:="NVarChar(50)")>  _
	Public Property P056() As String
		Get
			Return Me._P056
		End Get
		Set
			If (String.Equals(Me._P056, value) = false) Then
				Me._P056 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P057", DbType:="NVarChar(50)")>  _
	Public Property P057() As String
		Get
			Return Me._P057
		End Get
		Set
			If (String.Equals(Me._P057, value) = false) Then
				Me._P057 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P058", DbType:="NVarChar(50)")>  _
	Public Property P058() As String
		Get
			Return Me._P058
		End Get
		Set
			If (String.Equals(Me._P058, value) = false) Then
				Me._P058 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P059", DbType:="NVarChar(50)")>  _
	Public Property P059() As String
		Get
			Return Me._P059
		End Get
		Set
			If (String.Equals(Me._P059, value) = false) Then
				Me._P059 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P060", DbType:="NVarChar(50)")>  _
	Public Property P060() As String
		Get
			Return Me._P060
		End Get
		Set
			If (String.Equals(Me._P060, value) = false) Then
				Me._P060 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P061", DbType:="NVarChar(50)")>  _
	Public Property P061() As String
		Get
			Return Me._P061
		End Get
		Set
			If (String.Equals(Me._P061, value) = false) Then
				Me._P061 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P062", DbType:="NVarChar(50)")>  _
	Public Property P062() As String
		Get
			Return Me._P062
		End Get
		Set
			If (String.Equals(Me._P062, value) = false) Then
				Me._P062 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P063", DbType:="NVarChar(50)")>  _
	Public Property P063() As String
		Get
			Return Me._P063
		End Get
		Set
			If (String.Equals(Me._P063, value) = false) Then
				Me._P063 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P064", DbType:="NVarChar(50)")>  _
	Public Property P064() As String
		Get
			Return Me._P064
		End Get
		Set
			If (String.Equals(Me._P064, value) = false) Then
				Me._P064 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P065", DbType:="NVarChar(50)")>  _
	Public Property P065() As String
		Get
			Return Me._P065
		End Get
		Set
			If (String.Equals(Me._P065, value) = false) Then
				Me._P065 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P066", DbType:="NVarChar(50)")>  _
	Public Property P066() As String
		Get
			Return Me._P066
		End Get
		Set
			If (String.Equals(Me._P066, value) = false) Then
				Me._P066 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P067", DbType:="NVarChar(50)")>  _
	Public Property P067() As String
		Get
			Return Me._P067
		End Get
		Set
			If (String.Equals(Me._P067, value) = false) Then
				Me._P067 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P068", DbType:="NVarChar(50)")>  _
	Public Property P068() As String
		Get
			Return Me._P068
		End Get
		Set
			If (String.Equals(Me._P068, value) = false) Then
				Me._P068 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P069", DbType:="NVarChar(50)")>  _
	Public Property P069() As String
		Get
			Return Me._P069
		End Get
		Set
			If (String.Equals(Me._P069, value) = false) Then
				Me._P069 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P070", DbType:="NVarChar(50)")>  _
	Public Property P070() As String
		Get
			Return Me._P070
		End Get
		Set
			If (String.Equals(Me._P070, value) = false) Then
				Me._P070 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P071", DbType:="NVarChar(50)")>  _
	Public Property P071() As String
		Get
			Return Me._P071
		End Get
		Set
			If (String.Equals(Me._P071, value) = false) Then
				Me._P071 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P072", DbType:="NVarChar(50)")>  _
	Public Property P072() As String
		Get
			Return Me._P072
		End Get
		Set
			If (String.Equals(Me._P072, value) = false) Then
				Me._P072 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P073", DbType:="NVarChar(50)")>  _
	Public Property P073() As String
		Get
			Return Me._P073
		End Get
		Set
			If (String.Equals(Me._P073, value) = false) Then
				Me._P073 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P074", DbType:="NVarChar(50)")>  _
	Public Property P074() As String
		Get
			Return Me._P074
		End Get
		Set
			If (String.Equals(Me._P074, value) = false) Then
				Me._P074 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P075", DbType:="NVarChar(50)")>  _
	Public Property P075() As String
		Get
			Return Me._P075
		End Get
		Set
			If (String.Equals(Me._P075, value) = false) Then
				Me._P075 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P076", DbType:="NVarChar(50)")>  _
	Public Property P076() As String
		Get
			Return Me._P076
		End Get
		Set
			If (String.Equals(Me._P076, value) = false) Then
				Me._P076 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P077", DbType:="NVarChar(50)")>  _
	Public Property P077() As String
		Get
			Return Me._P077
		End Get
		Set
			If (String.Equals(Me._P077, value) = false) Then
				Me._P077 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P078", DbType:="NVarChar(50)")>  _
	Public Property P078() As String
		Get
			Return Me._P078
		End Get
		Set
			If (String.Equals(Me._P078, value) = false) Then
				Me._P078 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P079", DbType:="NVarChar(50)")>  _
	Public Property P079() As String
		Get
			Return Me._P079
		End Get
		Set
			If (String.Equals(Me._P079, value) = false) Then
				Me._P079 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P080", DbType:="NVarChar(50)")>  _
	Public Property P080() As String
		Get
			Return Me._P080
		End Get
		Set
			If (String.Equals(Me._P080, value) = false) Then
				Me._P080 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P081", DbType:="NVarChar(50)")>  _
	Public Property P081() As String
		Get
			Return Me._P081
		End Get
		Set
			If (String.Equals(Me._P081, value) = false) Then
				Me._P081 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P082", DbType:="NVarChar(50)")>  _
	Public Property P082() As String
		Get
			Return Me._P082
		End Get
		Set
			If (String.Equals(Me._P082, value) = false) Then
				Me._P082 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P083", DbType:="NVarChar(50)")>  _
	Public Property P083() As String
		Get
			Return Me._P083
		End Get
		Set
			If (String.Equals(Me._P083, value) = false) Then
				Me._P083 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P084", DbType:="NVarChar(50)")>  _
	Public Property P084() As String
		Get
			Return Me._P084
		End Get
		Set
			If (String.Equals(Me._P084, value) = false) Then
				Me._P084 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P085", DbType:="NVarChar(50)")>  _
	Public Property P085() As String
		Get
			Return Me._P085
		End Get
		Set
			If (String.Equals(Me._P085, value) = false) Then
				Me._P085 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P086", DbType:="NVarChar(50)")>  _
	Public Property P086() As String
		Get
			Return Me._P086
		End Get
		Set
			If (String.Equals(Me._P086, value) = false) Then
				Me._P086 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P087", DbType:="NVarChar(50)")>  _
	Public Property P087() As String
		Get
			Return Me._P087
		End Get
		Set
			If (String.Equals(Me._P087, value) = false) Then
				Me._P087 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P088", DbType:="NVarChar(50)")>  _
	Public Property P088() As String
		Get
			Return Me._P088
		End Get
		Set
			If (String.Equals(Me._P088, value) = false) Then
				Me._P088 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P089", DbType:="NVarChar(50)")>  _
	Public Property P089() As String
		Get
			Return Me._P089
		End Get
		Set
			If (String.Equals(Me._P089, value) = false) Then
				Me._P089 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P090", DbType:="NVarChar(50)")>  _
	Public Property P090() As String
		Get
			Return Me._P090
		End Get
		Set
			If (String.Equals(Me._P090, value) = false) Then
				Me._P090 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P091", DbType:="NVarChar(50)")>  _
	Public Property P091() As String
		Get
			Return Me._P091
		End Get
		Set
			If (String.Equals(Me._P091, value) = false) Then
				Me._P091 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P092", DbType:="NVarChar(50)")>  _
	Public Property P092() As String
		Get
			Return Me._P092
		End Get
		Set
			If (String.Equals(Me._P092, value) = false) Then
				Me._P092 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P093", DbType:="NVarChar(50)")>  _
	Public Property P093() As String
		Get
			Return Me._P093
		End Get
		Set
			If (String.Equals(Me._P093, value) = false) Then
				Me._P093 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P094", DbType:="NVarChar(50)")>  _
	Public Property P094() As String
		Get
			Return Me._P094
		End Get
		Set
			If (String.Equals(Me._P094, value) = false) Then
				Me._P094 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P095", DbType:="NVarChar(50)")>  _
	Public Property P095() As String
		Get
			Return Me._P095
		End Get
		Set
			If (String.Equals(Me._P095, value) = false) Then
				Me._P095 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P096", DbType:="NVarChar(50)")>  _
	Public Property P096() As String
		Get
			Return Me._P096
		End Get
		Set
			If (String.Equals(Me._P096, value) = false) Then
				Me._P096 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P097", DbType:="NVarChar(50)")>  _
	Public Property P097() As String
		Get
			Return Me._P097
		End Get
		Set
			If (String.Equals(Me._P097, value) = false) Then
				Me._P097 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P098", DbType:="NVarChar(50)")>  _
	Public Property P098() As String
		Get
			Return Me._P098
		End Get
		Set
			If (String.Equals(Me._P098, value) = false) Then
				Me._P098 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P099", DbType:="NVarChar(50)")>  _
	Public Property P099() As String
		Get
			Return Me._P099
		End Get
		Set
			If (String.Equals(Me._P099, value) = false) Then
				Me._P099 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P100", DbType:="NVarChar(50)")>  _
	Public Property P100() As String
		Get
			Return Me._P100
		End Get
		Set
			If (String.Equals(Me._P100, value) = false) Then
				Me._P100 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P101", DbType:="NVarChar(50)")>  _
	Public Property P101() As String
		Get
			Return Me._P101
		End Get
		Set
			If (String.Equals(Me._P101, value) = false) Then
				Me._P101 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P102", DbType:="NVarChar(50)")>  _
	Public Property P102() As String
		Get
			Return Me._P102
		End Get
		Set
			If (String.Equals(Me._P102, value) = false) Then
				Me._P102 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P103", DbType:="NVarChar(50)")>  _
	Public Property P103() As String
		Get
			Return Me._P103
		End Get
		Set
			If (String.Equals(Me._P103, value) = false) Then
				Me._P103 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P104", DbType:="NVarChar(50)")>  _
	Public Property P104() As String
		Get
			Return Me._P104
		End Get
		Set
			If (String.Equals(Me._P104, value) = false) Then
				Me._P104 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P105", DbType:="NVarChar(50)")>  _
	Public Property P105() As String
		Get
			Return Me._P105
		End Get
		Set
			If (String.Equals(Me._P105, value) = false) Then
				Me._P105 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P106", DbType:="NVarChar(50)")>  _
	Public Property P106() As String
		Get
			Return Me._P106
		End Get
		Set
			If (String.Equals(Me._P106, value) = false) Then
				Me._P106 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P107", DbType:="NVarChar(50)")>  _
	Public Property P107() As String
		Get
			Return Me._P107
		End Get
		Set
			If (String.Equals(Me._P107, value) = false) Then
				Me._P107 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P108", DbType:="NVarChar(50)")>  _
	Public Property P108() As String
		Get
			Return Me._P108
		End Get
		Set
			If (String.Equals(Me._P108, value) = false) Then
				Me._P108 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P109", DbType:="NVarChar(50)")>  _
	Public Property P109() As String
		Get
			Return Me._P109
		End Get
		Set
			If (String.Equals(Me._P109, value) = false) Then
				Me._P109 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P110", DbType:="NVarChar(50)")>  _
	Public Property P110() As String
		Get
			Return Me._P110
		End Get
		Set
			If (String.Equals(Me._P110, value) = false) Then
				Me._P110 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P111", DbType:="NVarChar(50)")>  _
	Public Property P111() As String
		Get
			Return Me._P111
		End Get
		Set
			If (String.Equals(Me._P111, value) = false) Then
				Me._P111 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P112", DbType:="NVarChar(50)")>  _
	Public Property P112() As String
		Get
			Return Me._P112
		End Get
		Set
			If (String.Equals(Me._P112, value) = false) Then
				Me._P112 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P113", DbType:="NVarChar(50)")>  _
	Public Property P113() As String
		Get
			Return Me._P113
		End Get
		Set
			If (String.Equals(Me._P113, value) = false) Then
				Me._P113 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P114", DbType:="NVarChar(50)")>  _
	Public Property P114() As String
		Get
			Return Me._P114
		End Get
		Set
			If (String.Equals(Me._P114, value) = false) Then
				Me._P114 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P115", DbType:="NVarChar(50)")>  _
	Public Property P115() As String
		Get
			Return Me._P115
		End Get
		Set
			If (String.Equals(Me._P115, value) = false) Then
				Me._P115 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P116", DbType:="NVarChar(50)")>  _
	Public Property P116() As String
		Get
			Return Me._P116
		End Get
		Set
			If (String.Equals(Me._P116, value) = false) Then
				Me._P116 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P117", DbType:="NVarChar(50)")>  _
	Public Property P117() As String
		Get
			Return Me._P117
		End Get
		Set
			If (String.Equals(Me._P117, value) = false) Then
				Me._P117 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P118", DbType:="NVarChar(50)")>  _
	Public Property P118() As String
		Get
			Return Me._P118
		End Get
		Set
			If (String.Equals(Me._P118, value) = false) Then
				Me._P118 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P119", DbType:="NVarChar(50)")>  _
	Public Property P119() As String
		Get
			Return Me._P119
		End Get
		Set
			If (String.Equals(Me._P119, value) = false) Then
				Me._P119 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P120", DbType:="NVarChar(50)")>  _
	Public Property P120() As String
		Get
			Return Me._P120
		End Get
		Set
			If (String.Equals(Me._P120, value) = false) Then
				Me._P120 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P121", DbType:="NVarChar(50)")>  _
	Public Property P121() As String
		Get
			Return Me._P121
		End Get
		Set
			If (String.Equals(Me._P121, value) = false) Then
				Me._P121 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P122", DbType:="NVarChar(50)")>  _
	Public Property P122() As String
		Get
			Return Me._P122
		End Get
		Set
			If (String.Equals(Me._P122, value) = false) Then
				Me._P122 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P123", DbType:="NVarChar(50)")>  _
	Public Property P123() As String
		Get
			Return Me._P123
		End Get
		Set
			If (String.Equals(Me._P123, value) = false) Then
				Me._P123 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P124", DbType:="NVarChar(50)")>  _
	Public Property P124() As String
		Get
			Return Me._P124
		End Get
		Set
			If (String.Equals(Me._P124, value) = false) Then
				Me._P124 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P125", DbType:="NVarChar(50)")>  _
	Public Property P125() As String
		Get
			Return Me._P125
		End Get
		Set
			If (String.Equals(Me._P125, value) = false) Then
				Me._P125 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P126", DbType:="NVarChar(50)")>  _
	Public Property P126() As String
		Get
			Return Me._P126
		End Get
		Set
			If (String.Equals(Me._P126, value) = false) Then
				Me._P126 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P127", DbType:="NVarChar(50)")>  _
	Public Property P127() As String
		Get
			Return Me._P127
		End Get
		Set
			If (String.Equals(Me._P127, value) = false) Then
				Me._P127 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P128", DbType:="NVarChar(50)")>  _
	Public Property P128() As String
		Get
			Return Me._P128
		End Get
		Set
			If (String.Equals(Me._P128, value) = false) Then
				Me._P128 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P129", DbType:="NVarChar(50)")>  _
	Public Property P129() As String
		Get
			Return Me._P129
		End Get
		Set
			If (String.Equals(Me._P129, value) = false) Then
				Me._P129 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P130", DbType:="NVarChar(50)")>  _
	Public Property P130() As String
		Get
			Return Me._P130
		End Get
		Set
			If (String.Equals(Me._P130, value) = false) Then
				Me._P130 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P131", DbType:="NVarChar(50)")>  _
	Public Property P131() As String
		Get
			Return Me._P131
		End Get
		Set
			If (String.Equals(Me._P131, value) = false) Then
				Me._P131 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P132", DbType:="NVarChar(50)")>  _
	Public Property P132() As String
		Get
			Return Me._P132
		End Get
		Set
			If (String.Equals(Me._P132, value) = false) Then
				Me._P132 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P133", DbType:="NVarChar(50)")>  _
	Public Property P133() As String
		Get
			Return Me._P133
		End Get
		Set
			If (String.Equals(Me._P133, value) = false) Then
				Me._P133 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P134", DbType:="NVarChar(50)")>  _
	Public Property P134() As String
		Get
			Return Me._P134
		End Get
		Set
			If (String.Equals(Me._P134, value) = false) Then
				Me._P134 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P135", DbType:="NVarChar(50)")>  _
	Public Property P135() As String
		Get
			Return Me._P135
		End Get
		Set
			If (String.Equals(Me._P135, value) = false) Then
				Me._P135 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P136", DbType:="NVarChar(50)")>  _
	Public Property P136() As String
		Get
			Return Me._P136
		End Get
		Set
			If (String.Equals(Me._P136, value) = false) Then
				Me._P136 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P137", DbType:="NVarChar(50)")>  _
	Public Property P137() As String
		Get
			Return Me._P137
		End Get
		Set
			If (String.Equals(Me._P137, value) = false) Then
				Me._P137 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P138", DbType:="NVarChar(50)")>  _
	Public Property P138() As String
		Get
			Return Me._P138
		End Get
		Set
			If (String.Equals(Me._P138, value) = false) Then
				Me._P138 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P139", DbType:="NVarChar(50)")>  _
	Public Property P139() As String
		Get
			Return Me._P139
		End Get
		Set
			If (String.Equals(Me._P139, value) = false) Then
				Me._P139 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P140", DbType:="NVarChar(50)")>  _
	Public Property P140() As String
		Get
			Return Me._P140
		End Get
		Set
			If (String.Equals(Me._P140, value) = false) Then
				Me._P140 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P141", DbType:="NVarChar(50)")>  _
	Public Property P141() As String
		Get
			Return Me._P141
		End Get
		Set
			If (String.Equals(Me._P141, value) = false) Then
				Me._P141 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P142", DbType:="NVarChar(50)")>  _
	Public Property P142() As String
		Get
			Return Me._P142
		End Get
		Set
			If (String.Equals(Me._P142, value) = false) Then
				Me._P142 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P143", DbType:="NVarChar(50)")>  _
	Public Property P143() As String
		Get
			Return Me._P143
		End Get
		Set
			If (String.Equals(Me._P143, value) = false) Then
				Me._P143 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P144", DbType:="NVarChar(50)")>  _
	Public Property P144() As String
		Get
			Return Me._P144
		End Get
		Set
			If (String.Equals(Me._P144, value) = false) Then
				Me._P144 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P145", DbType:="NVarChar(50)")>  _
	Public Property P145() As String
		Get
			Return Me._P145
		End Get
		Set
			If (String.Equals(Me._P145, value) = false) Then
				Me._P145 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P146", DbType:="NVarChar(50)")>  _
	Public Property P146() As String
		Get
			Return Me._P146
		End Get
		Set
			If (String.Equals(Me._P146, value) = false) Then
				Me._P146 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P147", DbType:="NVarChar(50)")>  _
	Public Property P147() As String
		Get
			Return Me._P147
		End Get
		Set
			If (String.Equals(Me._P147, value) = false) Then
				Me._P147 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P148", DbType:="NVarChar(50)")>  _
	Public Property P148() As String
		Get
			Return Me._P148
		End Get
		Set
			If (String.Equals(Me._P148, value) = false) Then
				Me._P148 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P149", DbType:="NVarChar(50)")>  _
	Public Property P149() As String
		Get
			Return Me._P149
		End Get
		Set
			If (String.Equals(Me._P149, value) = false) Then
				Me._P149 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P150", DbType:="NVarChar(50)")>  _
	Public Property P150() As String
		Get
			Return Me._P150
		End Get
		Set
			If (String.Equals(Me._P150, value) = false) Then
				Me._P150 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P151", DbType:="NVarChar(50)")>  _
	Public Property P151() As String
		Get
			Return Me._P151
		End Get
		Set
			If (String.Equals(Me._P151, value) = false) Then
				Me._P151 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P152", DbType:="NVarChar(50)")>  _
	Public Property P152() As String
		Get
			Return Me._P152
		End Get
		Set
			If (String.Equals(Me._P152, value) = false) Then
				Me._P152 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P153", DbType:="NVarChar(50)")>  _
	Public Property P153() As String
		Get
			Return Me._P153
		End Get
		Set
			If (String.Equals(Me._P153, value) = false) Then
				Me._P153 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P154", DbType:="NVarChar(50)")>  _
	Public Property P154() As String
		Get
			Return Me._P154
		End Get
		Set
			If (String.Equals(Me._P154, value) = false) Then
				Me._P154 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P155", DbType:="NVarChar(50)")>  _
	Public Property P155() As String
		Get
			Return Me._P155
		End Get
		Set
			If (String.Equals(Me._P155, value) = false) Then
				Me._P155 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P156", DbType:="NVarChar(50)")>  _
	Public Property P156() As String
		Get
			Return Me._P156
		End Get
		Set
			If (String.Equals(Me._P156, value) = false) Then
				Me._P156 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P157", DbType:="NVarChar(50)")>  _
	Public Property P157() As String
		Get
			Return Me._P157
		End Get
		Set
			If (String.Equals(Me._P157, value) = false) Then
				Me._P157 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P158", DbType:="NVarChar(50)")>  _
	Public Property P158() As String
		Get
			Return Me._P158
		End Get
		Set
			If (String.Equals(Me._P158, value) = false) Then
				Me._P158 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P159", DbType:="NVarChar(50)")>  _
	Public Property P159() As String
		Get
			Return Me._P159
		End Get
		Set
			If (String.Equals(Me._P159, value) = false) Then
				Me._P159 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P160", DbType:="NVarChar(50)")>  _
	Public Property P160() As String
		Get
			Return Me._P160
		End Get
		Set
			If (String.Equals(Me._P160, value) = false) Then
				Me._P160 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P161", DbType:="NVarChar(50)")>  _
	Public Property P161() As String
		Get
			Return Me._P161
		End Get
		Set
			If (String.Equals(Me._P161, value) = false) Then
				Me._P161 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P162", DbType:="NVarChar(50)")>  _
	Public Property P162() As String
		Get
			Return Me._P162
		End Get
		Set
			If (String.Equals(Me._P162, value) = false) Then
				Me._P162 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P163", DbType:="NVarChar(50)")>  _
	Public Property P163() As String
		Get
			Return Me._P163
		End Get
		Set
			If (String.Equals(Me._P163, value) = false) Then
				Me._P163 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P164", DbType:="NVarChar(50)")>  _
	Public Property P164() As String
		Get
			Return Me._P164
		End Get
		Set
			If (String.Equals(Me._P164, value) = false) Then
				Me._P164 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P165", DbType:="NVarChar(50)")>  _
	Public Property P165() As String
		Get
			Return Me._P165
		End Get
		Set
			If (String.Equals(Me._P165, value) = false) Then
				Me._P165 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P166", DbType:="NVarChar(50)")>  _
	Public Property P166() As String
		Get
			Return Me._P166
		End Get
		Set
			If (String.Equals(Me._P166, value) = false) Then
				Me._P166 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P167", DbType:="NVarChar(50)")>  _
	Public Property P167() As String
		Get
			Return Me._P167
		End Get
		Set
			If (String.Equals(Me._P167, value) = false) Then
				Me._P167 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P168", DbType:="NVarChar(50)")>  _
	Public Property P168() As String
		Get
			Return Me._P168
		End Get
		Set
			If (String.Equals(Me._P168, value) = false) Then
				Me._P168 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P169", DbType:="NVarChar(50)")>  _
	Public Property P169() As String
		Get
			Return Me._P169
		End Get
		Set
			If (String.Equals(Me._P169, value) = false) Then
				Me._P169 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P170", DbType:="NVarChar(50)")>  _
	Public Property P170() As String
		Get
			Return Me._P170
		End Get
		Set
			If (String.Equals(Me._P170, value) = false) Then
				Me._P170 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P171", DbType:="NVarChar(50)")>  _
	Public Property P171() As String
		Get
			Return Me._P171
		End Get
		Set
			If (String.Equals(Me._P171, value) = false) Then
				Me._P171 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P172", DbType:="NVarChar(50)")>  _
	Public Property P172() As String
		Get
			Return Me._P172
		End Get
		Set
			If (String.Equals(Me._P172, value) = false) Then
				Me._P172 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P173", DbType:="NVarChar(50)")>  _
	Public Property P173() As String
		Get
			Return Me._P173
		End Get
		Set
			If (String.Equals(Me._P173, value) = false) Then
				Me._P173 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P174", DbType:="NVarChar(50)")>  _
	Public Property P174() As String
		Get
			Return Me._P174
		End Get
		Set
			If (String.Equals(Me._P174, value) = false) Then
				Me._P174 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P175", DbType:="NVarChar(50)")>  _
	Public Property P175() As String
		Get
			Return Me._P175
		End Get
		Set
			If (String.Equals(Me._P175, value) = false) Then
				Me._P175 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P176", DbType:="NVarChar(50)")>  _
	Public Property P176() As String
		Get
			Return Me._P176
		End Get
		Set
			If (String.Equals(Me._P176, value) = false) Then
				Me._P176 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P177", DbType:="NVarChar(50)")>  _
	Public Property P177() As String
		Get
			Return Me._P177
		End Get
		Set
			If (String.Equals(Me._P177, value) = false) Then
				Me._P177 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P178", DbType:="NVarChar(50)")>  _
	Public Property P178() As String
		Get
			Return Me._P178
		End Get
		Set
			If (String.Equals(Me._P178, value) = false) Then
				Me._P178 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P179", DbType:="NVarChar(50)")>  _
	Public Property P179() As String
		Get
			Return Me._P179
		End Get
		Set
			If (String.Equals(Me._P179, value) = false) Then
				Me._P179 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P180", DbType:="NVarChar(50)")>  _
	Public Property P180() As String
		Get
			Return Me._P180
		End Get
		Set
			If (String.Equals(Me._P180, value) = false) Then
				Me._P180 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P181", DbType:="NVarChar(50)")>  _
	Public Property P181() As String
		Get
			Return Me._P181
		End Get
		Set
			If (String.Equals(Me._P181, value) = false) Then
				Me._P181 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P182", DbType:="NVarChar(50)")>  _
	Public Property P182() As String
		Get
			Return Me._P182
		End Get
		Set
			If (String.Equals(Me._P182, value) = false) Then
				Me._P182 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P183", DbType:="NVarChar(50)")>  _
	Public Property P183() As String
		Get
			Return Me._P183
		End Get
		Set
			If (String.Equals(Me._P183, value) = false) Then
				Me._P183 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P184", DbType:="NVarChar(50)")>  _
	Public Property P184() As String
		Get
			Return Me._P184
		End Get
		Set
			If (String.Equals(Me._P184, value) = false) Then
				Me._P184 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P185", DbType:="NVarChar(50)")>  _
	Public Property P185() As String
		Get
			Return Me._P185
		End Get
		Set
			If (String.Equals(Me._P185, value) = false) Then
				Me._P185 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P186", DbType:="NVarChar(50)")>  _
	Public Property P186() As String
		Get
			Return Me._P186
		End Get
		Set
			If (String.Equals(Me._P186, value) = false) Then
				Me._P186 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P187", DbType:="NVarChar(50)")>  _
	Public Property P187() As String
		Get
			Return Me._P187
		End Get
		Set
			If (String.Equals(Me._P187, value) = false) Then
				Me._P187 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P188", DbType:="NVarChar(50)")>  _
	Public Property P188() As String
		Get
			Return Me._P188
		End Get
		Set
			If (String.Equals(Me._P188, value) = false) Then
				Me._P188 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P189", DbType:="NVarChar(50)")>  _
	Public Property P189() As String
		Get
			Return Me._P189
		End Get
		Set
			If (String.Equals(Me._P189, value) = false) Then
				Me._P189 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P190", DbType:="NVarChar(50)")>  _
	Public Property P190() As String
		Get
			Return Me._P190
		End Get
		Set
			If (String.Equals(Me._P190, value) = false) Then
				Me._P190 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P191", DbType:="NVarChar(50)")>  _
	Public Property P191() As String
		Get
			Return Me._P191
		End Get
		Set
			If (String.Equals(Me._P191, value) = false) Then
				Me._P191 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P192", DbType:="NVarChar(50)")>  _
	Public Property P192() As String
		Get
			Return Me._P192
		End Get
		Set
			If (String.Equals(Me._P192, value) = false) Then
				Me._P192 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P193", DbType:="NVarChar(50)")>  _
	Public Property P193() As String
		Get
			Return Me._P193
		End Get
		Set
			If (String.Equals(Me._P193, value) = false) Then
				Me._P193 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P194", DbType:="NVarChar(50)")>  _
	Public Property P194() As String
		Get
			Return Me._P194
		End Get
		Set
			If (String.Equals(Me._P194, value) = false) Then
				Me._P194 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P195", DbType:="NVarChar(50)")>  _
	Public Property P195() As String
		Get
			Return Me._P195
		End Get
		Set
			If (String.Equals(Me._P195, value) = false) Then
				Me._P195 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P196", DbType:="NVarChar(50)")>  _
	Public Property P196() As String
		Get
			Return Me._P196
		End Get
		Set
			If (String.Equals(Me._P196, value) = false) Then
				Me._P196 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P197", DbType:="NVarChar(50)")>  _
	Public Property P197() As String
		Get
			Return Me._P197
		End Get
		Set
			If (String.Equals(Me._P197, value) = false) Then
				Me._P197 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P198", DbType:="NVarChar(50)")>  _
	Public Property P198() As String
		Get
			Return Me._P198
		End Get
		Set
			If (String.Equals(Me._P198, value) = false) Then
				Me._P198 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P199", DbType:="NVarChar(50)")>  _
	Public Property P199() As String
		Get
			Return Me._P199
		End Get
		Set
			If (String.Equals(Me._P199, value) = false) Then
				Me._P199 = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Formato", DbType:="NVarChar(5)")>  _
	Public Property Formato() As String
		Get
			Return Me._Formato
		End Get
		Set
			If (String.Equals(Me._Formato, value) = false) Then
				Me._Formato = value
			End If
		End Set
	End Property
End Class

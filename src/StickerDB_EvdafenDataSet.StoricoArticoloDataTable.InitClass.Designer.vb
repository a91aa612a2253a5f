Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StoricoArticoloDataTable
        Inherits Global.System.Data.TypedTableBase(Of StoricoArticoloRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUserIns = New Global.System.Data.DataColumn("UserIns", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserIns)
            Me.columnDataIns = New Global.System.Data.DataColumn("DataIns", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataIns)
            Me.columnUserMod = New Global.System.Data.DataColumn("UserMod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserMod)
            Me.columnDataMod = New Global.System.Data.DataColumn("DataMod", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataMod)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnRelease = New Global.System.Data.DataColumn("Release", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelease)
            Me.columnStato = New Global.System.Data.DataColumn("Stato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStato)
            Me.columnChiaveArticolo = New Global.System.Data.DataColumn("ChiaveArticolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChiaveArticolo)
            Me.columnA001 = New Global.System.Data.DataColumn("A001", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA001)
            Me.columnA002 = New Global.System.Data.DataColumn("A002", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA002)
            Me.columnA003 = New Global.System.Data.DataColumn("A003", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA003)
            Me.columnA004 = New Global.System.Data.DataColumn("A004", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA004)
            Me.columnA005 = New Global.System.Data.DataColumn("A005", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA005)
            Me.columnA006 = New Global.System.Data.DataColumn("A006", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA006)
            Me.columnA007 = New Global.System.Data.DataColumn("A007", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA007)
            Me.columnA008 = New Global.System.Data.DataColumn("A008", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA008)
            Me.columnA009 = New Global.System.Data.DataColumn("A009", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA009)
            Me.columnA010 = New Global.System.Data.DataColumn("A010", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA010)
            Me.columnA011 = New Global.System.Data.DataColumn("A011", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA011)
            Me.columnA012 = New Global.System.Data.DataColumn("A012", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA012)
            Me.columnA013 = New Global.System.Data.DataColumn("A013", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA013)
            Me.columnA014 = New Global.System.Data.DataColumn("A014", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA014)
            Me.columnA015 = New Global.System.Data.DataColumn("A015", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA015)
            Me.columnA016 = New Global.System.Data.DataColumn("A016", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA016)
            Me.columnA017 = New Global.System.Data.DataColumn("A017", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA017)
            Me.columnA018 = New Global.System.Data.DataColumn("A018", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA018)
            Me.columnA019 = New Global.System.Data.DataColumn("A019", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA019)
            Me.columnA020 = New Global.System.Data.DataColumn("A020", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA020)
            Me.columnA021 = New Global.System.Data.DataColumn("A021", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA021)
            Me.columnA022 = New Global.System.Data.DataColumn("A022", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA022)
            Me.columnA023 = New Global.System.Data.DataColumn("A023", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA023)
            Me.columnA024 = New Global.System.Data.DataColumn("A024", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA024)
            Me.columnA025 = New Global.System.Data.DataColumn("A025", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA025)
            Me.columnA026 = New Global.System.Data.DataColumn("A026", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA026)
            Me.columnA027 = New Global.System.Data.DataColumn("A027", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA027)
            Me.columnA028 = New Global.System.Data.DataColumn("A028", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA028)
            Me.columnA029 = New Global.System.Data.DataColumn("A029", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA029)
            Me.columnA030 = New Global.System.Data.DataColumn("A030", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA030)
            Me.columnA031 = New Global.System.Data.DataColumn("A031", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA031)
            Me.columnA032 = New Global.System.Data.DataColumn("A032", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA032)
            Me.columnA033 = New Global.System.Data.DataColumn("A033", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA033)
            Me.columnA034 = New Global.System.Data.DataColumn("A034", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA034)
            Me.columnA035 = New Global.System.Data.DataColumn("A035", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA035)
            Me.columnA036 = New Global.System.Data.DataColumn("A036", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA036)
            Me.columnA037 = New Global.System.Data.DataColumn("A037", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA037)
            Me.columnA038 = New Global.System.Data.DataColumn("A038", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA038)
            Me.columnA039 = New Global.System.Data.DataColumn("A039", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA039)
            Me.columnA040 = New Global.System.Data.DataColumn("A040", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA040)
            Me.columnA041 = New Global.System.Data.DataColumn("A041", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA041)
            Me.columnA042 = New Global.System.Data.DataColumn("A042", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA042)
            Me.columnA043 = New Global.System.Data.DataColumn("A043", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA043)
            Me.columnA044 = New Global.System.Data.DataColumn("A044", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA044)
            Me.columnA045 = New Global.System.Data.DataColumn("A045", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA045)
            Me.columnA046 = New Global.System.Data.DataColumn("A046", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA046)
            Me.columnA047 = New Global.System.Data.DataColumn("A047", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA047)
            Me.columnA048 = New Global.System.Data.DataColumn("A048", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA048)
            Me.columnA049 = New Global.System.Data.DataColumn("A049", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA049)
            Me.columnA050 = New Global.System.Data.DataColumn("A050", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA050)
            Me.columnA051 = New Global.System.Data.DataColumn("A051", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA051)
            Me.columnA052 = New Global.System.Data.DataColumn("A052", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA052)
            Me.columnA053 = New Global.System.Data.DataColumn("A053", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA053)
            Me.columnA054 = New Global.System.Data.DataColumn("A054", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA054)
            Me.columnA055 = New Global.System.Data.DataColumn("A055", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA055)
            Me.columnA056 = New Global.System.Data.DataColumn("A056", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA056)
            Me.columnA057 = New Global.System.Data.DataColumn("A057", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA057)
            Me.columnA058 = New Global.System.Data.DataColumn("A058", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA058)
            Me.columnA059 = New Global.System.Data.DataColumn("A059", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA059)
            Me.columnA060 = New Global.System.Data.DataColumn("A060", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA060)
            Me.columnA061 = New Global.System.Data.DataColumn("A061", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA061)
            Me.columnA062 = New Global.System.Data.DataColumn("A062", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA062)
            Me.columnA063 = New Global.System.Data.DataColumn("A063", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA063)
            Me.columnA064 = New Global.System.Data.DataColumn("A064", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA064)
            Me.columnA065 = New Global.System.Data.DataColumn("A065", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA065)
            Me.columnA066 = New Global.System.Data.DataColumn("A066", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA066)
            Me.columnA067 = New Global.System.Data.DataColumn("A067", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA067)
            Me.columnA068 = New Global.System.Data.DataColumn("A068", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA068)
            Me.columnA069 = New Global.System.Data.DataColumn("A069", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA069)
            Me.columnA070 = New Global.System.Data.DataColumn("A070", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA070)
            Me.columnA071 = New Global.System.Data.DataColumn("A071", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA071)
            Me.columnA072 = New Global.System.Data.DataColumn("A072", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA072)
            Me.columnA073 = New Global.System.Data.DataColumn("A073", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA073)
            Me.columnA074 = New Global.System.Data.DataColumn("A074", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA074)
            Me.columnA075 = New Global.System.Data.DataColumn("A075", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA075)
            Me.columnA076 = New Global.System.Data.DataColumn("A076", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA076)
            Me.columnA077 = New Global.System.Data.DataColumn("A077", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA077)
            Me.columnA078 = New Global.System.Data.DataColumn("A078", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA078)
            Me.columnA079 = New Global.System.Data.DataColumn("A079", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA079)
            Me.columnA080 = New Global.System.Data.DataColumn("A080", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA080)
            Me.columnA081 = New Global.System.Data.DataColumn("A081", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA081)
            Me.columnA082 = New Global.System.Data.DataColumn("A082", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA082)
            Me.columnA083 = New Global.System.Data.DataColumn("A083", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA083)
            Me.columnA084 = New Global.System.Data.DataColumn("A084", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA084)
            Me.columnA085 = New Global.System.Data.DataColumn("A085", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA085)
            Me.columnA086 = New Global.System.Data.DataColumn("A086", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA086)
            Me.columnA087 = New Global.System.Data.DataColumn("A087", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA087)
            Me.columnA088 = New Global.System.Data.DataColumn("A088", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA088)
            Me.columnA089 = New Global.System.Data.DataColumn("A089", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA089)
            Me.columnA090 = New Global.System.Data.DataColumn("A090", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA090)
            Me.columnA091 = New Global.System.Data.DataColumn("A091", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA091)
            Me.columnA092 = New Global.System.Data.DataColumn("A092", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA092)
            Me.columnA093 = New Global.System.Data.DataColumn("A093", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA093)
            Me.columnA094 = New Global.System.Data.DataColumn("A094", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA094)
            Me.columnA095 = New Global.System.Data.DataColumn("A095", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA095)
            Me.columnA096 = New Global.System.Data.DataColumn("A096", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA096)
            Me.columnA097 = New Global.System.Data.DataColumn("A097", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA097)
            Me.columnA098 = New Global.System.Data.DataColumn("A098", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA098)
            Me.columnA099 = New Global.System.Data.DataColumn("A099", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA099)
            Me.columnA100 = New Global.System.Data.DataColumn("A100", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA100)
            Me.columnA101 = New Global.System.Data.DataColumn("A101", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA101)
            Me.columnA102 = New Global.System.Data.DataColumn("A102", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA102)
            Me.columnA103 = New Global.System.Data.DataColumn("A103", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA103)
            Me.columnA104 = New Global.System.Data.DataColumn("A104", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA104)
            Me.columnA105 = New Global.System.Data.DataColumn("A105", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA105)
            Me.columnA106 = New Global.System.Data.DataColumn("A106", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA106)
            Me.columnA107 = New Global.System.Data.DataColumn("A107", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA107)
            Me.columnA108 = New Global.System.Data.DataColumn("A108", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA108)
            Me.columnA109 = New Global.System.Data.DataColumn("A109", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA109)
            Me.columnA110 = New Global.System.Data.DataColumn("A110", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA110)
            Me.columnA111 = New Global.System.Data.DataColumn("A111", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA111)
            Me.columnA112 = New Global.System.Data.DataColumn("A112", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA112)
            Me.columnA113 = New Global.System.Data.DataColumn("A113", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA113)
            Me.columnA114 = New Global.System.Data.DataColumn("A114", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA114)
            Me.columnA115 = New Global.System.Data.DataColumn("A115", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA115)
            Me.columnA116 = New Global.System.Data.DataColumn("A116", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA116)
            Me.columnA117 = New Global.System.Data.DataColumn("A117", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA117)
            Me.columnA118 = New Global.System.Data.DataColumn("A118", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA118)
            Me.columnA119 = New Global.System.Data.DataColumn("A119", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA119)
            Me.columnA120 = New Global.System.Data.DataColumn("A120", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA120)
            Me.columnA121 = New Global.System.Data.DataColumn("A121", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA121)
            Me.columnA122 = New Global.System.Data.DataColumn("A122", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA122)
            Me.columnA123 = New Global.System.Data.DataColumn("A123", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA123)
            Me.columnA124 = New Global.System.Data.DataColumn("A124", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA124)
            Me.columnA125 = New Global.System.Data.DataColumn("A125", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA125)
            Me.columnA126 = New Global.System.Data.DataColumn("A126", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA126)
            Me.columnA127 = New Global.System.Data.DataColumn("A127", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA127)
            Me.columnA128 = New Global.System.Data.DataColumn("A128", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA128)
            Me.columnA129 = New Global.System.Data.DataColumn("A129", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA129)
            Me.columnA130 = New Global.System.Data.DataColumn("A130", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA130)
            Me.columnA131 = New Global.System.Data.DataColumn("A131", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA131)
            Me.columnA132 = New Global.System.Data.DataColumn("A132", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA132)
            Me.columnA133 = New Global.System.Data.DataColumn("A133", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA133)
            Me.columnA134 = New Global.System.Data.DataColumn("A134", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA134)
            Me.columnA135 = New Global.System.Data.DataColumn("A135", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA135)
            Me.columnA136 = New Global.System.Data.DataColumn("A136", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA136)
            Me.columnA137 = New Global.System.Data.DataColumn("A137", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA137)
            Me.columnA138 = New Global.System.Data.DataColumn("A138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA138)
            Me.columnA139 = New Global.System.Data.DataColumn("A139", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA139)
            Me.columnA140 = New Global.System.Data.DataColumn("A140", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA140)
            Me.columnA141 = New Global.System.Data.DataColumn("A141", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA141)
            Me.columnA142 = New Global.System.Data.DataColumn("A142", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA142)
            Me.columnA143 = New Global.System.Data.DataColumn("A143", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA143)
            Me.columnA144 = New Global.System.Data.DataColumn("A144", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA144)
            Me.columnA145 = New Global.System.Data.DataColumn("A145", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA145)
            Me.columnA146 = New Global.System.Data.DataColumn("A146", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA146)
            Me.columnA147 = New Global.System.Data.DataColumn("A147", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA147)
            Me.columnA148 = New Global.System.Data.DataColumn("A148", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA148)
            Me.columnA149 = New Global.System.Data.DataColumn("A149", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA149)
            Me.columnA150 = New Global.System.Data.DataColumn("A150", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA150)
            Me.columnA151 = New Global.System.Data.DataColumn("A151", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA151)
            Me.columnA152 = New Global.System.Data.DataColumn("A152", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA152)
            Me.columnA153 = New Global.System.Data.DataColumn("A153", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA153)
            Me.columnA154 = New Global.System.Data.DataColumn("A154", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA154)
            Me.columnA155 = New Global.System.Data.DataColumn("A155", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA155)
            Me.columnA156 = New Global.System.Data.DataColumn("A156", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA156)
            Me.columnA157 = New Global.System.Data.DataColumn("A157", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA157)
            Me.columnA158 = New Global.System.Data.DataColumn("A158", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA158)
            Me.columnA159 = New Global.System.Data.DataColumn("A159", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA159)
            Me.columnA160 = New Global.System.Data.DataColumn("A160", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA160)
            Me.columnA161 = New Global.System.Data.DataColumn("A161", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA161)
            Me.columnA162 = New Global.System.Data.DataColumn("A162", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA162)
            Me.columnA163 = New Global.System.Data.DataColumn("A163", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA163)
            Me.columnA164 = New Global.System.Data.DataColumn("A164", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA164)
            Me.columnA165 = New Global.System.Data.DataColumn("A165", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA165)
            Me.columnA166 = New Global.System.Data.DataColumn("A166", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA166)
            Me.columnA167 = New Global.System.Data.DataColumn("A167", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA167)
            Me.columnA168 = New Global.System.Data.DataColumn("A168", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA168)
            Me.columnA169 = New Global.System.Data.DataColumn("A169", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA169)
            Me.columnA170 = New Global.System.Data.DataColumn("A170", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA170)
            Me.columnA171 = New Global.System.Data.DataColumn("A171", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA171)
            Me.columnA172 = New Global.System.Data.DataColumn("A172", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA172)
            Me.columnA173 = New Global.System.Data.DataColumn("A173", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA173)
            Me.columnA174 = New Global.System.Data.DataColumn("A174", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA174)
            Me.columnA175 = New Global.System.Data.DataColumn("A175", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA175)
            Me.columnA176 = New Global.System.Data.DataColumn("A176", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA176)
            Me.columnA177 = New Global.System.Data.DataColumn("A177", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA177)
            Me.columnA178 = New Global.System.Data.DataColumn("A178", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA178)
            Me.columnA179 = New Global.System.Data.DataColumn("A179", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA179)
            Me.columnA180 = New Global.System.Data.DataColumn("A180", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA180)
            Me.columnA181 = New Global.System.Data.DataColumn("A181", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA181)
            Me.columnA182 = New Global.System.Data.DataColumn("A182", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA182)
            Me.columnA183 = New Global.System.Data.DataColumn("A183", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA183)
            Me.columnA184 = New Global.System.Data.DataColumn("A184", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA184)
            Me.columnA185 = New Global.System.Data.DataColumn("A185", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA185)
            Me.columnA186 = New Global.System.Data.DataColumn("A186", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA186)
            Me.columnA187 = New Global.System.Data.DataColumn("A187", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA187)
            Me.columnA188 = New Global.System.Data.DataColumn("A188", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA188)
            Me.columnA189 = New Global.System.Data.DataColumn("A189", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA189)
            Me.columnA190 = New Global.System.Data.DataColumn("A190", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA190)
            Me.columnA191 = New Global.System.Data.DataColumn("A191", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA191)
            Me.columnA192 = New Global.System.Data.DataColumn("A192", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA192)
            Me.columnA193 = New Global.System.Data.DataColumn("A193", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA193)
            Me.columnA194 = New Global.System.Data.DataColumn("A194", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA194)
            Me.columnA195 = New Global.System.Data.DataColumn("A195", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA195)
            Me.columnA196 = New Global.System.Data.DataColumn("A196", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA196)
            Me.columnA197 = New Global.System.Data.DataColumn("A197", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA197)
            Me.columnA198 = New Global.System.Data.DataColumn("A198", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA198)
            Me.columnA199 = New Global.System.Data.DataColumn("A199", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA199)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID, Me.columnRelease}, true))
            Me.columnUserIns.MaxLength = 150
            Me.columnUserMod.MaxLength = 150
            Me.columnID.AllowDBNull = false
            Me.columnRelease.AllowDBNull = false
            Me.columnStato.MaxLength = 150
            Me.columnChiaveArticolo.AllowDBNull = false
            Me.columnChiaveArticolo.MaxLength = 150
            Me.columnA001.MaxLength = 150
            Me.columnA002.MaxLength = 150
            Me.columnA003.MaxLength = 150
            Me.columnA004.MaxLength = 150
            Me.columnA005.MaxLength = 150
            Me.columnA006.MaxLength = 150
            Me.columnA007.MaxLength = 150
            Me.columnA008.MaxLength = 150
            Me.columnA009.MaxLength = 150
            Me.columnA010.MaxLength = 150
            Me.columnA011.MaxLength = 150
            Me.columnA012.MaxLength = 150
            Me.columnA013.MaxLength = 150
            Me.columnA014.MaxLength = 150
            Me.columnA015.MaxLength = 150
            Me.columnA016.MaxLength = 150
            Me.columnA017.MaxLength = 150
            Me.columnA018.MaxLength = 150
            Me.columnA019.MaxLength = 150
            Me.columnA020.MaxLength = 150
            Me.columnA021.MaxLength = 150
            Me.columnA022.MaxLength = 150
            Me.columnA023.MaxLength = 150
            Me.columnA024.MaxLength = 150
            Me.columnA025.MaxLength = 150
            Me.columnA026.MaxLength = 150
            Me.columnA027.MaxLength = 150
            Me.columnA028.MaxLength = 150
            Me.columnA029.MaxLength = 150
            Me.columnA030.MaxLength = 150
            Me.columnA031.MaxLength = 150
            Me.columnA032.MaxLength = 150
            Me.columnA033.MaxLength = 150
            Me.columnA034.MaxLength = 150
            Me.columnA035.MaxLength = 150
            Me.columnA036.MaxLength = 150
            Me.columnA037.MaxLength = 150
            Me.columnA038.MaxLength = 150
            Me.columnA039.MaxLength = 150
            Me.columnA040.MaxLength = 150
            Me.columnA041.MaxLength = 150
            Me.columnA042.MaxLength = 150
            Me.columnA043.MaxLength = 150
            Me.columnA044.MaxLength = 150
            Me.columnA045.MaxLength = 150
            Me.columnA046.MaxLength = 150
            Me.columnA047.MaxLength = 150
            Me.columnA048.MaxLength = 150
            Me.columnA049.MaxLength = 150
            Me.columnA050.MaxLength = 150
            Me.columnA051.MaxLength = 150
            Me.columnA052.MaxLength = 150
            Me.columnA053.MaxLength = 150
            Me.columnA054.MaxLength = 150
            Me.columnA055.MaxLength = 150
            Me.columnA056.MaxLength = 150
            Me.columnA057.MaxLength = 150
            Me.columnA058.MaxLength = 150
            Me.columnA059.MaxLength = 150
            Me.columnA060.MaxLength = 150
            Me.columnA061.MaxLength = 150
            Me.columnA062.MaxLength = 150
            Me.columnA063.MaxLength = 150
            Me.columnA064.MaxLength = 150
            Me.columnA065.MaxLength = 150
            Me.columnA066.MaxLength = 150
            Me.columnA067.MaxLength = 150
            Me.columnA068.MaxLength = 150
            Me.columnA069.MaxLength = 150
            Me.columnA070.MaxLength = 150
            Me.columnA071.MaxLength = 150
            Me.columnA072.MaxLength = 150
            Me.columnA073.MaxLength = 150
            Me.columnA074.MaxLength = 150
            Me.columnA075.MaxLength = 150
            Me.columnA076.MaxLength = 150
            Me.columnA077.MaxLength = 150
            Me.columnA078.MaxLength = 150
            Me.columnA079.MaxLength = 150
            Me.columnA080.MaxLength = 150
            Me.columnA081.MaxLength = 150
            Me.columnA082.MaxLength = 150
            Me.columnA083.MaxLength = 150
            Me.columnA084.MaxLength = 150
            Me.columnA085.MaxLength = 150
            Me.columnA086.MaxLength = 150
            Me.columnA087.MaxLength = 150
            Me.columnA088.MaxLength = 150
            Me.columnA089.MaxLength = 150
            Me.columnA090.MaxLength = 150
            Me.columnA091.MaxLength = 150
            Me.columnA092.MaxLength = 150
            Me.columnA093.MaxLength = 150
            Me.columnA094.MaxLength = 150
            Me.columnA095.MaxLength = 150
            Me.columnA096.MaxLength = 150
            Me.columnA097.MaxLength = 150
            Me.columnA098.MaxLength = 150
            Me.columnA099.MaxLength = 150
            Me.columnA100.MaxLength = 150
            Me.columnA101.MaxLength = 150
            Me.columnA102.MaxLength = 150
            Me.columnA103.MaxLength = 150
            Me.columnA104.MaxLength = 150
            Me.columnA105.MaxLength = 150
            Me.columnA106.MaxLength = 150
            Me.columnA107.MaxLength = 150
            Me.columnA108.MaxLength = 150
            Me.columnA109.MaxLength = 150
            Me.columnA110.MaxLength = 150
            Me.columnA111.MaxLength = 150
            Me.columnA112.MaxLength = 150
            Me.columnA113.MaxLength = 150
            Me.columnA114.MaxLength = 150
            Me.columnA115.MaxLength = 150
            Me.columnA116.MaxLength = 150
            Me.columnA117.MaxLength = 150
            Me.columnA118.MaxLength = 150
            Me.columnA119.MaxLength = 150
            Me.columnA120.MaxLength = 255
            Me.columnA121.MaxLength = 150
            Me.columnA122.MaxLength = 150
            Me.columnA123.MaxLength = 150
            Me.columnA124.MaxLength = 150
            Me.columnA125.MaxLength = 150
            Me.columnA126.MaxLength = 150
            Me.columnA127.MaxLength = 150
            Me.columnA128.MaxLength = 150
            Me.columnA129.MaxLength = 150
            Me.columnA130.MaxLength = 150
            Me.columnA131.MaxLength = 150
            Me.columnA132.MaxLength = 150
            Me.columnA133.MaxLength = 150
            Me.columnA134.MaxLength = 150
            Me.columnA135.MaxLength = 150
            Me.columnA136.MaxLength = 150
            Me.columnA137.MaxLength = 150
            Me.columnA138.MaxLength = 150
            Me.columnA139.MaxLength = 150
            Me.columnA140.MaxLength = 150
            Me.columnA141.MaxLength = 150
            Me.columnA142.MaxLength = 150
            Me.columnA143.MaxLength = 150
            Me.columnA144.MaxLength = 150
            Me.columnA145.MaxLength = 150
            Me.columnA146.MaxLength = 150
            Me.columnA147.MaxLength = 150
            Me.columnA148.MaxLength = 150
            Me.columnA149.MaxLength = 150
            Me.columnA150.MaxLength = 150
            Me.columnA151.MaxLength = 150
            Me.columnA152.MaxLength = 150
            Me.columnA153.MaxLength = 150
            Me.columnA154.MaxLength = 150
            Me.columnA155.MaxLength = 150
            Me.columnA156.MaxLength = 150
            Me.columnA157.MaxLength = 150
            Me.columnA158.MaxLength = 150
            Me.columnA159.MaxLength = 150
            Me.columnA160.MaxLength = 150
            Me.columnA161.MaxLength = 150
            Me.columnA162.MaxLength = 150
            Me.columnA163.MaxLength = 150
            Me.columnA164.MaxLength = 150
            Me.columnA165.MaxLength = 150
            Me.columnA166.MaxLength = 150
            Me.columnA167.MaxLength = 150
            Me.columnA168.MaxLength = 150
            Me.columnA169.MaxLength = 150
            Me.columnA170.MaxLength = 150
            Me.columnA171.MaxLength = 150
            Me.columnA172.MaxLength = 150
            Me.columnA173.MaxLength = 150
            Me.columnA174.MaxLength = 150
            Me.columnA175.MaxLength = 150
            Me.columnA176.MaxLength = 150
            Me.columnA177.MaxLength = 150
            Me.columnA178.MaxLength = 150
            Me.columnA179.MaxLength = 150
            Me.columnA180.MaxLength = 150
            Me.columnA181.MaxLength = 150
            Me.columnA182.MaxLength = 150
            Me.columnA183.MaxLength = 150
            Me.columnA184.MaxLength = 150
            Me.columnA185.MaxLength = 150
            Me.columnA186.MaxLength = 150
            Me.columnA187.MaxLength = 150
            Me.columnA188.MaxLength = 150
            Me.columnA189.MaxLength = 150
            Me.columnA190.MaxLength = 150
            Me.columnA191.MaxLength = 150
            Me.columnA192.MaxLength = 150
            Me.columnA193.MaxLength = 150
            Me.columnA194.MaxLength = 150
            Me.columnA195.MaxLength = 150
            Me.columnA196.MaxLength = 150
            Me.columnA197.MaxLength = 150
            Me.columnA198.MaxLength = 150
            Me.columnA199.MaxLength = 150
        End Sub
    End Class
    
End Class

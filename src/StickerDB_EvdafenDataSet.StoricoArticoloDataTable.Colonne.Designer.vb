Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StoricoArticoloDataTable
        Inherits Global.System.Data.TypedTableBase(Of StoricoArticoloRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A052Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA052
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A053Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA053
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A054Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA054
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A055Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA055
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A056Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA056
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A057Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA057
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A058Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA058
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A059Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA059
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A060Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA060
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A061Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA061
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A062Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA062
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A063Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA063
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A064Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA064
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A065Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA065
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A066Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA066
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A067Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA067
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A068Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA068
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A069Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA069
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A070Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA070
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A071Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA071
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A072Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA072
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A073Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA073
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A074Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA074
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A075Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA075
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A076Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA076
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A077Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA077
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A078Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA078
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A079Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA079
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A080Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA080
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A081Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA081
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A082Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA082
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A083Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA083
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A084Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA084
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A085Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA085
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A086Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA086
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A087Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA087
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A088Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA088
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A089Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA089
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A090Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA090
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A091Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA091
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A092Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA092
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A093Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA093
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A094Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA094
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A095Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA095
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A096Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA096
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A097Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA097
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A098Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA098
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A099Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA099
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A100Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA100
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A101Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA101
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A102Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA102
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A103Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA103
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A104Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA104
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A105Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA105
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A106Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA106
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A107Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA107
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A108Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA108
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A109Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA109
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A110Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA110
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A111Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA111
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A112Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA112
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A113Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA113
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A114Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA114
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A115Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA115
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A116Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA116
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A117Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA117
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A118Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA118
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A119Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA119
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A120Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA120
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A121Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA121
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A122Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA122
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A123Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA123
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A124Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA124
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A125Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA125
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A126Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA126
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A127Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA127
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A128Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA128
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A129Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA129
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A130Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA130
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A131Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA131
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A132Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA132
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A133Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA133
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A134Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA134
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A135Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA135
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A136Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA136
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A137Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA137
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A138Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA138
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A139Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA139
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A140Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA140
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A141Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA141
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A142Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA142
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A143Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA143
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A144Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA144
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A145Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA145
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A146Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA146
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A147Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA147
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A148Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA148
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A149Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA149
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A150Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA150
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A151Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA151
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A152Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA152
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A153Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA153
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A154Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA154
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A155Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA155
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A156Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA156
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A157Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA157
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A158Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA158
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A159Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA159
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A160Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA160
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A161Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA161
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A162Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA162
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A163Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA163
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A164Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA164
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A165Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA165
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A166Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA166
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A167Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA167
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A168Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA168
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A169Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA169
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A170Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA170
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A171Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA171
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A172Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA172
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A173Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA173
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A174Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA174
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A175Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA175
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A176Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA176
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A177Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA177
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A178Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA178
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A179Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA179
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A180Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA180
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A181Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA181
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A182Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA182
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A183Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA183
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A184Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA184
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A185Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA185
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A186Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA186
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A187Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA187
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A188Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA188
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A189Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA189
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A190Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA190
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A191Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA191
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A192Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA192
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A193Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA193
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A194Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA194
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A195Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA195
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A196Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA196
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A197Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA197
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A198Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA198
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A199Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA199
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As StoricoArticoloRow
            Get
                Return CType(Me.Rows(index),StoricoArticoloRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddStoricoArticoloRow(ByVal row As StoricoArticoloRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class

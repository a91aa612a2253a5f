Option Strict Off
Option Explicit On

Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StoricoArticoloRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA054Null()
            Me(Me.tableStoricoArticolo.A054Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA055Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A055Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA055Null()
            Me(Me.tableStoricoArticolo.A055Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA056Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A056Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA056Null()
            Me(Me.tableStoricoArticolo.A056Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA057Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A057Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA057Null()
            Me(Me.tableStoricoArticolo.A057Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA058Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A058Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA058Null()
            Me(Me.tableStoricoArticolo.A058Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA059Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A059Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA059Null()
            Me(Me.tableStoricoArticolo.A059Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA060Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A060Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA060Null()
            Me(Me.tableStoricoArticolo.A060Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA061Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A061Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA061Null()
            Me(Me.tableStoricoArticolo.A061Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA062Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A062Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA062Null()
            Me(Me.tableStoricoArticolo.A062Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA063Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A063Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA063Null()
            Me(Me.tableStoricoArticolo.A063Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA064Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A064Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA064Null()
            Me(Me.tableStoricoArticolo.A064Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA065Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A065Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA065Null()
            Me(Me.tableStoricoArticolo.A065Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA066Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A066Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA066Null()
            Me(Me.tableStoricoArticolo.A066Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA067Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A067Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA067Null()
            Me(Me.tableStoricoArticolo.A067Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA068Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A068Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA068Null()
            Me(Me.tableStoricoArticolo.A068Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA069Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A069Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA069Null()
            Me(Me.tableStoricoArticolo.A069Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA070Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A070Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA070Null()
            Me(Me.tableStoricoArticolo.A070Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA071Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A071Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA071Null()
            Me(Me.tableStoricoArticolo.A071Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA072Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A072Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA072Null()
            Me(Me.tableStoricoArticolo.A072Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA073Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A073Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA073Null()
            Me(Me.tableStoricoArticolo.A073Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA074Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A074Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA074Null()
            Me(Me.tableStoricoArticolo.A074Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA075Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A075Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA075Null()
            Me(Me.tableStoricoArticolo.A075Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA076Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A076Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA076Null()
            Me(Me.tableStoricoArticolo.A076Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA077Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A077Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA077Null()
            Me(Me.tableStoricoArticolo.A077Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA078Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A078Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA078Null()
            Me(Me.tableStoricoArticolo.A078Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA079Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A079Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA079Null()
            Me(Me.tableStoricoArticolo.A079Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA080Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A080Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA080Null()
            Me(Me.tableStoricoArticolo.A080Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA081Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A081Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA081Null()
            Me(Me.tableStoricoArticolo.A081Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA082Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A082Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA082Null()
            Me(Me.tableStoricoArticolo.A082Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA083Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A083Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA083Null()
            Me(Me.tableStoricoArticolo.A083Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA084Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A084Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA084Null()
            Me(Me.tableStoricoArticolo.A084Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA085Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A085Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA085Null()
            Me(Me.tableStoricoArticolo.A085Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA086Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A086Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA086Null()
            Me(Me.tableStoricoArticolo.A086Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA087Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A087Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA087Null()
            Me(Me.tableStoricoArticolo.A087Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA088Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A088Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA088Null()
            Me(Me.tableStoricoArticolo.A088Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA089Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A089Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA089Null()
            Me(Me.tableStoricoArticolo.A089Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA090Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A090Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA090Null()
            Me(Me.tableStoricoArticolo.A090Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA091Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A091Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA091Null()
            Me(Me.tableStoricoArticolo.A091Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA092Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A092Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA092Null()
            Me(Me.tableStoricoArticolo.A092Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA093Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A093Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA093Null()
            Me(Me.tableStoricoArticolo.A093Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA094Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A094Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA094Null()
            Me(Me.tableStoricoArticolo.A094Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA095Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A095Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA095Null()
            Me(Me.tableStoricoArticolo.A095Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA096Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A096Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA096Null()
            Me(Me.tableStoricoArticolo.A096Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA097Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A097Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA097Null()
            Me(Me.tableStoricoArticolo.A097Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA098Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A098Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA098Null()
            Me(Me.tableStoricoArticolo.A098Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA099Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A099Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA099Null()
            Me(Me.tableStoricoArticolo.A099Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA100Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A100Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA100Null()
            Me(Me.tableStoricoArticolo.A100Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA101Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A101Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA101Null()
            Me(Me.tableStoricoArticolo.A101Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA102Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A102Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA102Null()
            Me(Me.tableStoricoArticolo.A102Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA103Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A103Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA103Null()
            Me(Me.tableStoricoArticolo.A103Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA104Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A104Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA104Null()
            Me(Me.tableStoricoArticolo.A104Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA105Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A105Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA105Null()
            Me(Me.tableStoricoArticolo.A105Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA106Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A106Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA106Null()
            Me(Me.tableStoricoArticolo.A106Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA107Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A107Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA107Null()
            Me(Me.tableStoricoArticolo.A107Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA108Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A108Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA108Null()
            Me(Me.tableStoricoArticolo.A108Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA109Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A109Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA109Null()
            Me(Me.tableStoricoArticolo.A109Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA110Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A110Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA110Null()
            Me(Me.tableStoricoArticolo.A110Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA111Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A111Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA111Null()
            Me(Me.tableStoricoArticolo.A111Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA112Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A112Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA112Null()
            Me(Me.tableStoricoArticolo.A112Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA113Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A113Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA113Null()
            Me(Me.tableStoricoArticolo.A113Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA114Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A114Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA114Null()
            Me(Me.tableStoricoArticolo.A114Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA115Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A115Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA115Null()
            Me(Me.tableStoricoArticolo.A115Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA116Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A116Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA116Null()
            Me(Me.tableStoricoArticolo.A116Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA117Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A117Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA117Null()
            Me(Me.tableStoricoArticolo.A117Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA118Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A118Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA118Null()
            Me(Me.tableStoricoArticolo.A118Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA119Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A119Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA119Null()
            Me(Me.tableStoricoArticolo.A119Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA120Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A120Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA120Null()
            Me(Me.tableStoricoArticolo.A120Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA121Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A121Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA121Null()
            Me(Me.tableStoricoArticolo.A121Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA122Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A122Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA122Null()
            Me(Me.tableStoricoArticolo.A122Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA123Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A123Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA123Null()
            Me(Me.tableStoricoArticolo.A123Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA124Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A124Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA124Null()
            Me(Me.tableStoricoArticolo.A124Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA125Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A125Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA125Null()
            Me(Me.tableStoricoArticolo.A125Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA126Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A126Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA126Null()
            Me(Me.tableStoricoArticolo.A126Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA127Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A127Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA127Null()
            Me(Me.tableStoricoArticolo.A127Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA128Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A128Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA128Null()
            Me(Me.tableStoricoArticolo.A128Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA129Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A129Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA129Null()
            Me(Me.tableStoricoArticolo.A129Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA130Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A130Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA130Null()
            Me(Me.tableStoricoArticolo.A130Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA131Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A131Column)
        End Function
        
    End Class
    
End Class

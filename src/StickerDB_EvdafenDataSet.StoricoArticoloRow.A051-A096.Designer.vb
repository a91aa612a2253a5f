Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StoricoArticoloRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A051() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A051Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A051' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A051Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A052() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A052Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A052' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A052Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A053() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A053Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A053' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A053Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A054() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A054Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A054' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A054Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A055() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A055Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A055' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A055Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A056() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A056Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A056' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A056Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A057() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A057Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A057' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A057Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A058() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A058Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A058' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A058Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A059() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A059Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A059' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A059Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A060() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A060Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A060' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A060Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A061() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A061Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A061' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A061Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A062() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A062Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A062' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A062Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A063() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A063Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A063' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A063Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A064() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A064Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A064' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A064Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A065() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A065Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A065' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A065Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A066() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A066Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A066' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A066Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A067() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A067Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A067' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A067Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A068() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A068Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A068' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A068Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A069() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A069Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A069' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A069Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A070() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A070Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A070' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A070Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A071() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A071Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A071' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A071Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A072() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A072Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A072' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A072Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A073() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A073Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A073' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A073Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A074() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A074Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A074' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A074Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A075() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A075Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A075' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A075Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A076() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A076Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A076' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A076Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A077() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A077Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A077' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A077Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A078() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A078Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A078' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A078Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A079() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A079Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A079' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A079Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A080() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A080Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A080' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A080Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A081() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A081Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A081' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A081Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A082() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A082Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A082' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A082Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A083() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A083Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A083' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A083Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A084() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A084Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A084' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A084Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A085() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A085Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A085' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A085Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A086() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A086Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A086' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A086Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A087() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A087Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A087' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A087Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A088() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A088Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A088' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A088Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A089() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A089Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A089' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A089Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A090() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A090Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A090' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A090Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A091() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A091Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A091' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A091Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A092() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A092Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A092' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A092Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A093() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A093Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A093' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A093Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A094() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A094Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A094' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A094Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A095() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A095Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A095' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A095Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A096() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A096Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A096' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A096Column) = value
            End Set
        End Property
        
    End Class
    
End Class

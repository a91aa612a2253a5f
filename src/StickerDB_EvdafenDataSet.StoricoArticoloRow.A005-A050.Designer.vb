Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StoricoArticoloRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A005() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A005Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A005' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A005Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A006() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A006Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A006' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A006Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A007() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A007Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A007' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A007Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A008() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A008Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A008' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A008Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A009() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A009Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A009' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A009Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A010() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A010Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A010' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A010Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A011() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A011Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A011' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A011Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A012() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A012Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A012' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A012Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A013() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A013Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A013' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A013Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A014() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A014Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A014' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A014Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A015() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A015Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A015' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A015Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A016() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A016Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A016' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A016Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A017() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A017Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A017' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A018() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A018Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A018' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A019() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A019Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A019' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A020() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A020Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A020' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A021() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A021Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A021' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A022() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A022Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A022' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A023() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A023Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A023' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A024() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A024Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A024' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A025() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A025Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A025' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A026() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A026Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A026' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A026Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A027() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A027Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A027' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A027Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A028() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A028Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A028' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A028Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A029() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A029Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A029' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A029Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A030() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A030Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A030' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A030Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A031() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A031Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A031' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A031Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A032() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A032Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A032' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A032Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A033() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A033Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A033' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A033Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A034() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A034Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A034' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A034Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A035() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A035Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A035' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A035Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A036() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A036Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A036' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A036Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A037() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A037Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A037' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A037Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A038() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A038Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A038' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A038Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A039() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A039Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A039' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A039Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A040() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A040Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A040' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A040Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A041() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A041Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A041' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A041Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A042() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A042Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A042' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A042Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A043() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A043Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A043' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A043Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A044() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A044Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A044' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A044Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A045() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A045Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A045' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A045Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A046() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A046Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A046' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A046Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A047() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A047Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A047' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A047Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A048() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A048Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A048' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A048Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A049() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A049Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A049' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A049Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A050() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A050Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A050' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A050Column) = value
            End Set
        End Property
        
    End Class
    
End Class

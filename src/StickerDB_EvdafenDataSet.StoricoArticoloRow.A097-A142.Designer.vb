Option Strict Off
Option Explicit On

Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StoricoArticoloRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A097() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A097Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A097' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A097Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A098() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A098Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A098' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A098Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A099() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A099Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A099' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A099Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A100() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A100Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A100' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A100Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A101() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A101Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A101' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A101Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A102() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A102Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A102' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A102Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A103() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A103Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A103' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A103Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A104() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A104Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A104' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A104Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A105() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A105Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A105' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A105Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A106() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A106Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A106' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A106Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A107() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A107Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A107' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A107Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A108() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A108Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A108' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A108Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A109() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A109Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A109' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A109Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A110() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A110Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A110' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A110Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A111() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A111Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A111' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A111Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A112() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A112Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A112' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A112Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A113() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A113Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A113' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A113Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A114() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A114Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A114' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A114Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A115() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A115Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A115' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A115Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A116() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A116Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A116' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A116Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A117() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A117Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A117' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A117Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A118() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A118Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A118' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A118Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A119() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A119Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A119' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A119Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A120() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A120Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A120' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A120Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A121() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A121Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A121' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A121Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A122() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A122Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A122' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A122Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A123() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A123Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A123' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A123Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A124() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A124Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A124' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A124Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A125() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A125Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A125' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A125Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A126() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A126Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A126' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A126Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A127() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A127Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A127' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A127Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A128() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A128Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A128' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A128Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A129() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A129Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A129' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A129Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A130() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A130Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A130' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A130Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A131() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A131Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A131' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A131Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A132() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A132Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A132' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A132Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A133() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A133Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A133' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A133Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A134() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A134Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A134' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A134Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A135() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A135Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A135' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A135Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A136() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A136Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A136' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A136Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A137() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A137Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A137' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A137Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A138() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A138Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A138' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A139() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A139Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A139' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A139Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A140() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A140Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A140' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A140Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A141() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A141Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A141' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A141Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A142() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A142Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A142' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A142Column) = value
            End Set
        End Property
        
    End Class
    
End Class

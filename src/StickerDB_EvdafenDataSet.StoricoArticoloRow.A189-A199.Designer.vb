Option Strict Off
Option Explicit On

Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StoricoArticoloRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A189() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A189Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A189' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A189Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A190() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A190Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A190' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A190Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A191() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A191Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A191' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A191Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A192() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A192Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A192' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A192Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A193() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A193Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A193' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A193Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A194() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A194Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A194' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A194Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A195() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A195Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A195' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A195Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A196() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A196Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A196' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A196Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A197() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A197Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A197' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A197Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A198() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A198Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A198' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A198Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A199() As String
            Get
                Try 
                    Return CType(Me(Me.tableStoricoArticolo.A199Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A199' nella tabella 'StoricoArticolo' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStoricoArticolo.A199Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserInsNull() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.UserInsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserInsNull()
            Me(Me.tableStoricoArticolo.UserInsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataInsNull() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.DataInsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataInsNull()
            Me(Me.tableStoricoArticolo.DataInsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserModNull() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.UserModColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserModNull()
            Me(Me.tableStoricoArticolo.UserModColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataModNull() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.DataModColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataModNull()
            Me(Me.tableStoricoArticolo.DataModColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatoNull() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.StatoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatoNull()
            Me(Me.tableStoricoArticolo.StatoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA001Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A001Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA001Null()
            Me(Me.tableStoricoArticolo.A001Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA002Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A002Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA002Null()
            Me(Me.tableStoricoArticolo.A002Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA003Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A003Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA003Null()
            Me(Me.tableStoricoArticolo.A003Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA004Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A004Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA004Null()
            Me(Me.tableStoricoArticolo.A004Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA005Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A005Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA005Null()
            Me(Me.tableStoricoArticolo.A005Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA006Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A006Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA006Null()
            Me(Me.tableStoricoArticolo.A006Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA007Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A007Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA007Null()
            Me(Me.tableStoricoArticolo.A007Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA008Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A008Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA008Null()
            Me(Me.tableStoricoArticolo.A008Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA009Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A009Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA009Null()
            Me(Me.tableStoricoArticolo.A009Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA010Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A010Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA010Null()
            Me(Me.tableStoricoArticolo.A010Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA011Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A011Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA011Null()
            Me(Me.tableStoricoArticolo.A011Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA012Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A012Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA012Null()
            Me(Me.tableStoricoArticolo.A012Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA013Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A013Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA013Null()
            Me(Me.tableStoricoArticolo.A013Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA014Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A014Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA014Null()
            Me(Me.tableStoricoArticolo.A014Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA015Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A015Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA015Null()
            Me(Me.tableStoricoArticolo.A015Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA016Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A016Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA016Null()
            Me(Me.tableStoricoArticolo.A016Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA017Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A017Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA017Null()
            Me(Me.tableStoricoArticolo.A017Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA018Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A018Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA018Null()
            Me(Me.tableStoricoArticolo.A018Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA019Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A019Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA019Null()
            Me(Me.tableStoricoArticolo.A019Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA020Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A020Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA020Null()
            Me(Me.tableStoricoArticolo.A020Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA021Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A021Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA021Null()
            Me(Me.tableStoricoArticolo.A021Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA022Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A022Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA022Null()
            Me(Me.tableStoricoArticolo.A022Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA023Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A023Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA023Null()
            Me(Me.tableStoricoArticolo.A023Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA024Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A024Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA024Null()
            Me(Me.tableStoricoArticolo.A024Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA025Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A025Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA025Null()
            Me(Me.tableStoricoArticolo.A025Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA026Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A026Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA026Null()
            Me(Me.tableStoricoArticolo.A026Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA027Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A027Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA027Null()
            Me(Me.tableStoricoArticolo.A027Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA028Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A028Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA028Null()
            Me(Me.tableStoricoArticolo.A028Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA029Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A029Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA029Null()
            Me(Me.tableStoricoArticolo.A029Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA030Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A030Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA030Null()
            Me(Me.tableStoricoArticolo.A030Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA031Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A031Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA031Null()
            Me(Me.tableStoricoArticolo.A031Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA032Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A032Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA032Null()
            Me(Me.tableStoricoArticolo.A032Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA033Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A033Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA033Null()
            Me(Me.tableStoricoArticolo.A033Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA034Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A034Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA034Null()
            Me(Me.tableStoricoArticolo.A034Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA035Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A035Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA035Null()
            Me(Me.tableStoricoArticolo.A035Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA036Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A036Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA036Null()
            Me(Me.tableStoricoArticolo.A036Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA037Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A037Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA037Null()
            Me(Me.tableStoricoArticolo.A037Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA038Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A038Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA038Null()
            Me(Me.tableStoricoArticolo.A038Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA039Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A039Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA039Null()
            Me(Me.tableStoricoArticolo.A039Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA040Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A040Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA040Null()
            Me(Me.tableStoricoArticolo.A040Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA041Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A041Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA041Null()
            Me(Me.tableStoricoArticolo.A041Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA042Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A042Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA042Null()
            Me(Me.tableStoricoArticolo.A042Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA043Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A043Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA043Null()
            Me(Me.tableStoricoArticolo.A043Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA044Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A044Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA044Null()
            Me(Me.tableStoricoArticolo.A044Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA045Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A045Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA045Null()
            Me(Me.tableStoricoArticolo.A045Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA046Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A046Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA046Null()
            Me(Me.tableStoricoArticolo.A046Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA047Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A047Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA047Null()
            Me(Me.tableStoricoArticolo.A047Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA048Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A048Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA048Null()
            Me(Me.tableStoricoArticolo.A048Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA049Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A049Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA049Null()
            Me(Me.tableStoricoArticolo.A049Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA050Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A050Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA050Null()
            Me(Me.tableStoricoArticolo.A050Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA051Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A051Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA051Null()
            Me(Me.tableStoricoArticolo.A051Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA052Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A052Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA052Null()
            Me(Me.tableStoricoArticolo.A052Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA053Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A053Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA053Null()
            Me(Me.tableStoricoArticolo.A053Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA054Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A054Column)
        End Function
        
    End Class
    
End Class

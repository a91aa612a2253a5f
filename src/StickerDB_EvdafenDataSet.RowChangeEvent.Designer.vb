Option Strict Off
Option Explicit On

Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub GestionaleKitRowChangeEventHandler(ByVal sender As Object, ByVal e As GestionaleKitRowChangeEvent)
    
    Partial Public Class StoricoArticoloRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA131Null()
            Me(Me.tableStoricoArticolo.A131Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA132Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A132Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA132Null()
            Me(Me.tableStoricoArticolo.A132Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA133Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A133Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA133Null()
            Me(Me.tableStoricoArticolo.A133Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA134Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A134Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA134Null()
            Me(Me.tableStoricoArticolo.A134Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA135Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A135Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA135Null()
            Me(Me.tableStoricoArticolo.A135Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA136Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A136Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA136Null()
            Me(Me.tableStoricoArticolo.A136Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA137Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A137Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA137Null()
            Me(Me.tableStoricoArticolo.A137Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA138Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A138Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA138Null()
            Me(Me.tableStoricoArticolo.A138Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA139Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A139Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA139Null()
            Me(Me.tableStoricoArticolo.A139Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA140Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A140Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA140Null()
            Me(Me.tableStoricoArticolo.A140Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA141Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A141Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA141Null()
            Me(Me.tableStoricoArticolo.A141Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA142Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A142Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA142Null()
            Me(Me.tableStoricoArticolo.A142Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA143Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A143Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA143Null()
            Me(Me.tableStoricoArticolo.A143Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA144Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A144Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA144Null()
            Me(Me.tableStoricoArticolo.A144Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA145Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A145Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA145Null()
            Me(Me.tableStoricoArticolo.A145Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA146Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A146Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA146Null()
            Me(Me.tableStoricoArticolo.A146Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA147Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A147Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA147Null()
            Me(Me.tableStoricoArticolo.A147Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA148Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A148Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA148Null()
            Me(Me.tableStoricoArticolo.A148Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA149Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A149Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA149Null()
            Me(Me.tableStoricoArticolo.A149Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA150Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A150Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA150Null()
            Me(Me.tableStoricoArticolo.A150Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA151Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A151Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA151Null()
            Me(Me.tableStoricoArticolo.A151Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA152Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A152Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA152Null()
            Me(Me.tableStoricoArticolo.A152Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA153Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A153Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA153Null()
            Me(Me.tableStoricoArticolo.A153Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA154Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A154Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA154Null()
            Me(Me.tableStoricoArticolo.A154Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA155Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A155Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA155Null()
            Me(Me.tableStoricoArticolo.A155Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA156Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A156Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA156Null()
            Me(Me.tableStoricoArticolo.A156Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA157Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A157Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA157Null()
            Me(Me.tableStoricoArticolo.A157Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA158Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A158Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA158Null()
            Me(Me.tableStoricoArticolo.A158Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA159Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A159Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA159Null()
            Me(Me.tableStoricoArticolo.A159Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA160Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A160Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA160Null()
            Me(Me.tableStoricoArticolo.A160Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA161Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A161Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA161Null()
            Me(Me.tableStoricoArticolo.A161Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA162Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A162Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA162Null()
            Me(Me.tableStoricoArticolo.A162Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA163Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A163Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA163Null()
            Me(Me.tableStoricoArticolo.A163Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA164Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A164Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA164Null()
            Me(Me.tableStoricoArticolo.A164Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA165Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A165Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA165Null()
            Me(Me.tableStoricoArticolo.A165Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA166Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A166Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA166Null()
            Me(Me.tableStoricoArticolo.A166Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA167Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A167Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA167Null()
            Me(Me.tableStoricoArticolo.A167Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA168Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A168Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA168Null()
            Me(Me.tableStoricoArticolo.A168Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA169Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A169Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA169Null()
            Me(Me.tableStoricoArticolo.A169Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA170Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A170Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA170Null()
            Me(Me.tableStoricoArticolo.A170Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA171Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A171Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA171Null()
            Me(Me.tableStoricoArticolo.A171Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA172Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A172Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA172Null()
            Me(Me.tableStoricoArticolo.A172Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA173Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A173Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA173Null()
            Me(Me.tableStoricoArticolo.A173Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA174Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A174Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA174Null()
            Me(Me.tableStoricoArticolo.A174Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA175Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A175Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA175Null()
            Me(Me.tableStoricoArticolo.A175Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA176Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A176Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA176Null()
            Me(Me.tableStoricoArticolo.A176Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA177Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A177Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA177Null()
            Me(Me.tableStoricoArticolo.A177Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA178Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A178Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA178Null()
            Me(Me.tableStoricoArticolo.A178Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA179Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A179Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA179Null()
            Me(Me.tableStoricoArticolo.A179Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA180Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A180Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA180Null()
            Me(Me.tableStoricoArticolo.A180Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA181Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A181Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA181Null()
            Me(Me.tableStoricoArticolo.A181Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA182Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A182Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA182Null()
            Me(Me.tableStoricoArticolo.A182Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA183Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A183Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA183Null()
            Me(Me.tableStoricoArticolo.A183Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA184Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A184Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA184Null()
            Me(Me.tableStoricoArticolo.A184Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA185Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A185Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA185Null()
            Me(Me.tableStoricoArticolo.A185Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA186Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A186Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA186Null()
            Me(Me.tableStoricoArticolo.A186Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA187Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A187Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA187Null()
            Me(Me.tableStoricoArticolo.A187Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA188Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A188Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA188Null()
            Me(Me.tableStoricoArticolo.A188Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA189Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A189Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA189Null()
            Me(Me.tableStoricoArticolo.A189Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA190Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A190Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA190Null()
            Me(Me.tableStoricoArticolo.A190Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA191Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A191Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA191Null()
            Me(Me.tableStoricoArticolo.A191Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA192Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A192Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA192Null()
            Me(Me.tableStoricoArticolo.A192Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA193Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A193Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA193Null()
            Me(Me.tableStoricoArticolo.A193Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA194Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A194Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA194Null()
            Me(Me.tableStoricoArticolo.A194Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA195Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A195Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA195Null()
            Me(Me.tableStoricoArticolo.A195Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA196Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A196Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA196Null()
            Me(Me.tableStoricoArticolo.A196Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA197Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A197Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA197Null()
            Me(Me.tableStoricoArticolo.A197Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA198Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A198Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA198Null()
            Me(Me.tableStoricoArticolo.A198Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA199Null() As Boolean
            Return Me.IsNull(Me.tableStoricoArticolo.A199Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA199Null()
            Me(Me.tableStoricoArticolo.A199Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GestionaleKitRow
        Inherits Global.System.Data.DataRow
        
        Private tableGestionaleKit As GestionaleKitDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGestionaleKit = CType(Me.Table,GestionaleKitDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDStabilimento() As String
            Get
                Return CType(Me(Me.tableGestionaleKit.IDStabilimentoColumn),String)
            End Get
            Set
                Me(Me.tableGestionaleKit.IDStabilimentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodiceKitCliente() As String
            Get
                Return CType(Me(Me.tableGestionaleKit.CodiceKitClienteColumn),String)
            End Get
            Set
                Me(Me.tableGestionaleKit.CodiceKitClienteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodiceKit() As String
            Get
                Return CType(Me(Me.tableGestionaleKit.CodiceKitColumn),String)
            End Get
            Set
                Me(Me.tableGestionaleKit.CodiceKitColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StoricoArticoloRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As StoricoArticoloRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As StoricoArticoloRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As StoricoArticoloRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GestionaleKitRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As GestionaleKitRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As GestionaleKitRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As GestionaleKitRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class

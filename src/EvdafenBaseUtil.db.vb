Partial Public Class EvdafenBaseUtil

    ''' <summary>
    ''' The three keys Elabora(production, row, detail) selects by, read by its LINQ to SQL queries:
    ''' sf the production (ProdRiga.IDProduzione), se the row (ProdRiga.ID), sd the detail (ProdDettaglio.ID).
    ''' </summary>
    Private Class db
        Public sf As Integer
        Public sd As Integer
        Public se As Integer
    End Class
End Class

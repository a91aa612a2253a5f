' Contract for building an Articolo from a production row.
Imports System.Data.Linq.SqlClient

Public Interface IArticoloManca

    Function execute(ByVal rigaProd As ProdRiga, ByVal commitChanges As Boolean) As Articolo

End Interface

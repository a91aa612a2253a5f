Option Strict Off
Option Explicit On

Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub StoricoArticoloRowChangeEventHandler(ByVal sender As Object, ByVal e As StoricoArticoloRowChangeEvent)
    
End Class

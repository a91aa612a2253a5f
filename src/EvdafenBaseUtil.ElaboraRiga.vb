' Loads, for one production row of one import, its detail records and the article and
' article-extension records matching its article key, then passes the details to the two-argument
' Elabora overload. Articles and extensions are stored in the listaArticoli and listaEstensione
' fields rather than returned. If building a query fails, the error is logged, a message is shown
' and the overload is not called.
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports MRG.Controls.UI
Imports Dotnet.Commons.Reflection
Imports stickerManager.EF.Session
Imports stickerManager.My.Resources
Imports logicLayer

Partial Public Class EvdafenBaseUtil
    Implements IBaseUtil


    Public Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer) Implements IBaseUtil.Elabora

        'Inserire qui la logica per stabilire l'elenco degli oggetti da elaborare 
        'es. in base alle righe di produzione inserire gli articoli o le macchine/clienti
        Dim IDProd As Integer = IDRiga
        Dim numImportazione As Integer = NumeroImportazione

        Dim dettagliQuery As IEnumerable(Of ProdDettaglio)
        Try
            ' Left join: a row with no details still yields one element, which is Nothing. The
            ' query is deferred, so it runs only when the overload enumerates it, outside this
            ' Try.
            dettagliQuery = From r In myDataContext.ProdRiga
                            Group Join det In myDataContext.ProdDettaglio
                                On r.ID Equals det.IDProduzioneRiga Into RightTableResoult = Group
                            From det In RightTableResoult.DefaultIfEmpty
                            Where r.IDProduzione = numImportazione And _
                            r.ID = IDProd
                            Order By r.ID, det.ID
                            Select det

            ' Left join on ChiaveArticolo: if no article has the row's key, the list gets a
            ' Nothing entry instead of staying empty.
            listaArticoli = (From rig In myDataContext.ProdRiga
                             Group Join art In myDataContext.Articolo
                                 On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group
                             From art In RightTableResults.DefaultIfEmpty
                             Where Not rig Is Nothing AndAlso (rig.IDProduzione = numImportazione And
                             rig.ID = IDProd)
                             Select art).ToList

            ' Same shape as the article list; a missing extension likewise adds a Nothing entry.
            listaEstensione = (From rig In myDataContext.ProdRiga
                               Group Join est In myDataContext.EstensioneArticolo
                                   On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group
                               From est In RightTableResults.DefaultIfEmpty
                               Where Not rig Is Nothing AndAlso (rig.IDProduzione = numImportazione And
                               rig.ID = IDProd)
                               Select est).ToList
        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con Riga" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return

        End Try

        ' Reached only when all three statements in the Try completed without error.
        Elabora(dettagliQuery, numImportazione)
    End Sub

End Class

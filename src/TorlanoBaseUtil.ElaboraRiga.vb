' Loads one production row from the database and passes its detail records to the Elabora overload
' that takes a sequence of details. Before that call it fills the class-level lists listaArticoli
' and listaEstensione with the article and article-extension data matching that row's article key,
' so they describe the same row when the overload runs. If a query fails here, it logs the error,
' shows a message and returns without processing.
Imports stickerManager.My.Resources
Imports stickerManager.Services.Kitting
Imports System.Transactions
Imports stickerManager.Services.CaricaProduzioneERP
Imports stickerManager.Models
Imports stickerManager.Models.Enums
Imports stickerManager.Services.MailService
Imports stickerManager.Interfaces.Template

Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil


#Region "Elaborazione Produzione da MSSQL"

    Public Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer) Implements IBaseUtil.Elabora
        'Effettua il caricamento di una produzione da mes standard, eseguendo la lettura da db
        Dim righe_sql As IEnumerable(Of ProdDettaglio)
        Try
            ' Left join: a row with no details yields one Nothing element rather than an empty
            ' sequence. This query is not materialised, so it runs only when the overload
            ' enumerates it, outside this Try.
            righe_sql = (From r In myDataContext.ProdRiga
                         Group Join det In myDataContext.ProdDettaglio On r.ID Equals det.IDProduzioneRiga
                         Into RightTableResoult = Group From det In RightTableResoult.DefaultIfEmpty
                         Where _
                             r.IDProduzione = NumeroImportazione _
                             And r.ID = IDRiga
                         Order By r.ID, det.ID
                         Select det)
            ' DefaultIfEmpty leaves a Nothing entry when the row's article key has no match in
            ' Articolo; ToList runs the query immediately, inside the Try.
            listaArticoli = (From rig In myDataContext.ProdRiga
                             Group Join art In myDataContext.Articolo
                             On rig.ChiaveArticolo Equals art.ChiaveArticolo
                             Into RightTableResults = Group From art In RightTableResults.DefaultIfEmpty
                             Where rig IsNot Nothing AndAlso (rig.IDProduzione = NumeroImportazione And rig.ID = IDRiga)
                             Select art).ToList
            listaEstensione = (From rig In myDataContext.ProdRiga
                               Group Join est In myDataContext.EstensioneArticolo
                               On rig.ChiaveArticolo Equals est.ChiaveArticolo
                               Into RightTableResults = Group From est In RightTableResults.DefaultIfEmpty
                               Where rig IsNot Nothing AndAlso (rig.IDProduzione = NumeroImportazione And rig.ID = IDRiga)
                               Select est).ToList
        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con Riga" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return
        End Try
        Elabora(righe_sql, NumeroImportazione)
    End Sub

#End Region

End Class

' Loads one production import's rows with their details, articles and article extensions, then
' hands the detail query to the Elabora overload; the article and extension lists go into class
' fields for use there.
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports System.Transactions
Imports System.Data.Linq.Mapping

Partial Public Class SytavioBaseUtil
    Implements IBaseUtil

    Public Sub Elabora(ByVal NumeroImportazione As Integer) Implements IBaseUtil.Elabora
        Dim result As IEnumerable(Of ProdDettaglio)
        Try


            ' This is a left join, so a row with no details still yields one Nothing element;
            ' order is row ID, then detail ID. The query is deferred and does not run here.
            result = From r In myDataContext.ProdRiga _
                     Group Join d In myDataContext.ProdDettaglio On r.ID Equals d.IDProduzioneRiga Into RightTableResoult = Group From det In RightTableResoult.DefaultIfEmpty _
            Where r.IDProduzione = NumeroImportazione _
             Order By r.ID, det.ID _
             Select det

            ' ToList runs the query now, giving one element per matching row and article pair, or
            ' Nothing where a row's key has no article.
            listaArticoli = (From rig In myDataContext.ProdRiga _
                                 Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group From art In RightTableResults.DefaultIfEmpty _
                                   Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione _
                                   Select art).ToList

            listaEstensione = (From rig In myDataContext.ProdRiga _
                               Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group From est In RightTableResults.DefaultIfEmpty _
                                 Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione _
                                 Select est).ToList
        Catch ex As Exception
            ' On failure the overload is skipped; listaArticoli may already hold new data while
            ' listaEstensione keeps its earlier value.
            logger.Error("Errore nel recupero dei dati dalla produzione con IDProduzione" + vbCrLf + ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return
        End Try

        Elabora(result, NumeroImportazione)

    End Sub


End Class

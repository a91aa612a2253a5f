' Loads the data for one production import and hands it to the two-argument Elabora overload.
' Detail rows are queried lazily, while the article and extension lists are materialized into
' members shared by the partial class before the hand-off. Any failure while building them is
' logged, shown to the user, and stops processing.
Option Infer On

Imports System.Data.Linq.SqlClient
Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class EvdafenBaseUtil
    Implements IBaseUtil

    Sub Elabora(ByVal NumeroImportazione As Integer) Implements IBaseUtil.Elabora

        Dim listaProduzioneSelezionati As IEnumerable(Of ProdDettaglio)
        Try

            ' The left join keeps import rows that have no details, so the sequence can hold
            ' Nothing entries. Ordering by row ID, then detail ID, fixes the processing order.
            ' There is no ToList, so the query runs only when the overload enumerates it.
            listaProduzioneSelezionati = (From r In myDataContext.ProdRiga Group Join det In myDataContext.ProdDettaglio _
                                          On r.ID Equals det.IDProduzioneRiga _
                                          Into RightTableResoult = Group _
                                          From det In RightTableResoult.DefaultIfEmpty _
                                          Where r.IDProduzione = NumeroImportazione _
                                          Order By r.ID, det.ID _
                                          Select det)

            ' Yields one entry per matching article, or Nothing when a row has no article with its
            ' ChiaveArticolo.
            listaArticoli = (From rig In myDataContext.ProdRiga Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo _
                Into RightTableResults = Group _
                From art In RightTableResults.DefaultIfEmpty _
                Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione _
                Select art).ToList


            ' Same left-join pattern for extension records, again giving Nothing for rows without
            ' a match.
            listaEstensione = (From rig In myDataContext.ProdRiga Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo _
               Into RightTableResults = Group _
               From est In RightTableResults.DefaultIfEmpty _
               Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione _
               Select est).ToList

        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con IDProduzione" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' Leaving here means the overload never runs for this import.
            Exit Sub
        End Try
        Elabora(listaProduzioneSelezionati, NumeroImportazione)

    End Sub


End Class

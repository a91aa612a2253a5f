' Gathers the data for one production import and passes it on to the Elabora overload. Production
' detail rows come back as a deferred query, while matching article and extension records are
' loaded at once into the shared listaArticoli and listaEstensione fields, which the overload may
' read. If loading fails, it logs the error, shows a message and stops without processing.
Imports Dotnet.Commons.Reflection
Imports Dotnet.Commons.DTO
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports System.Drawing.Imaging
Imports System.Linq.Expressions
Imports Janus.Windows.GridEX

Partial Public Class PelvonixBaseUtil
    Implements IBaseUtil

    Public Sub Elabora(ByVal NumeroImportazione As Integer) Implements stickerManager.IBaseUtil.Elabora

        Dim proddett As IEnumerable(Of ProdDettaglio)
        Try
            ' Left join: a production row with no details adds a Nothing entry. Ordering by row
            ' then detail keeps the details grouped by row.
            proddett = From r In myDataContext.ProdRiga _
                            Group Join d In myDataContext.ProdDettaglio On r.ID Equals d.IDProduzioneRiga Into RightTableResoult = Group _
                            From det In RightTableResoult.DefaultIfEmpty _
                            Where r.IDProduzione = NumeroImportazione _
                            Order By r.ID, det.ID _
                            Select det

            ' ToList runs the query now. Each matching row adds one entry, so repeated article
            ' keys repeat articles, and a missing article adds Nothing.
            listaArticoli = (From rig In myDataContext.ProdRiga _
                                    Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group _
                                    From art In RightTableResults.DefaultIfEmpty _
                                    Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione _
                                    Select art).ToList

            listaEstensione = (From rig In myDataContext.ProdRiga _
                                    Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group _
                                    From est In RightTableResults.DefaultIfEmpty _
                                    Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione _
                                    Select est).ToList
        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con IDProduzione" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Sub
        End Try

        ' proddett runs only when it is enumerated, which happens outside this Try.
        Elabora(proddett, NumeroImportazione)

    End Sub

End Class

' Loads the production detail rows, article records and article extensions for one import, then
' hands the detail rows and the import number to the two-argument Elabora overload. The article
' and extension lists are stored in listaArticoli and listaEstensione before that overload is
' called. A load failure is logged and shown to the user, and processing stops.
Imports stickerManager.WebserviceProd
Imports System.Data.Linq.SqlClient
Imports stickerManager.My
Imports TipoOperazione = stickerManager.Constants.EnumTipoOperazione
Imports System.Web.HttpUtility
Partial Public Class VelvoroBaseUtil
    Implements IBaseUtil


    Public Sub Elabora(NumeroImportazione As Integer) Implements IBaseUtil.Elabora
        Dim NumImportazione As IEnumerable(Of ProdDettaglio)
        Try
            ' Left join: a production row with no details still yields one element, Nothing, and
            ' results are ordered by row ID and then detail ID. The query is not materialized
            ' here, so it runs only when enumerated, outside this Try.
            NumImportazione = From r In myDataContext.ProdRiga
                              Group Join d In myDataContext.ProdDettaglio On r.ID Equals d.IDProduzioneRiga Into RightTableResoult = Group
                              From det In RightTableResoult.DefaultIfEmpty
                              Where r.IDProduzione = NumeroImportazione
                              Order By r.ID, det.ID
                              Select det

            ' ToList runs the query now, giving one entry per matching article for each row of the
            ' import, or Nothing when no article shares its ChiaveArticolo.
            Me.listaArticoli = (From rig In myDataContext.ProdRiga
                                Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group
                                From art In RightTableResults.DefaultIfEmpty
                                Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione
                                Select art).ToList()

            ' Same left-join pattern, also materialized immediately.
            Me.listaEstensione = (From rig In myDataContext.ProdRiga
                                  Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group
                                  From est In RightTableResults.DefaultIfEmpty
                                  Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione
                                  Select est).ToList()
        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con IDProduzione" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' The overload is skipped, so the lists may hold partial results.
            Exit Sub
        End Try

        Elabora(NumImportazione, NumeroImportazione)
    End Sub

End Class

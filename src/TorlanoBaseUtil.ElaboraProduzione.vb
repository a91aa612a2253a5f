' Loads the rows of one production import along with their details, articles and article
' extensions, then passes the details to the two-argument Elabora overload. The article and
' extension lists are stored in class fields before that call. If any query fails, the error is
' logged, a message is shown and processing stops.
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO
Imports stickerManager.StampaEtichette
Imports stickerManager.ConfigTracciatura
Imports stickerManager.Functions
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports stickerManager.frmMain
Imports Microsoft.SqlServer.Management.Smo
Imports stickerManager.Util
Imports Dotnet.BaseUtil
Imports Janus.Data
Imports stickerManager.frmManagerStampe
Imports System.Net.Mail

Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil

    Sub Elabora(ByVal NumeroImportazione As Integer) Implements IBaseUtil.Elabora
        Dim lista As IEnumerable(Of ProdDettaglio)


        Try

            ' The left join keeps rows that have no details, so a row with two details followed by
            ' one with none yields det1, det2, Nothing. The query is not materialized here, so it
            ' runs only when enumerated, outside this Try.
            lista = From r In myDataContext.ProdRiga
                        Group Join d In myDataContext.ProdDettaglio On r.ID Equals d.IDProduzioneRiga Into Group
                        From det In Group.DefaultIfEmpty
                        Where r.IDProduzione = NumeroImportazione
                        Order By r.ID, det.ID
                        Select det

            ' Each matching article gives one entry, and a row whose key matches no article gives
            ' Nothing.
            listaArticoli = (From rig In myDataContext.ProdRiga
                                    Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo Into Group
                                    From Art In Group.DefaultIfEmpty
                                    Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione
                                    Select Art).ToList


            listaEstensione = (From rig In myDataContext.ProdRiga
                                    Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo Into Group
                                    From estArt In Group.DefaultIfEmpty
                                    Where rig IsNot Nothing AndAlso rig.IDProduzione = NumeroImportazione
                                    Select estArt).ToList

        Catch ex As Exception
            ' Returning here means the overload is never called.
            logger.Error("Errore nel recupero dei dati dalla produzione con IDProduzione" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Sub
        End Try

        Elabora(lista, NumeroImportazione)

    End Sub

 
End Class

' Handles the detail-level Elabora entry point. Given an import number, a row ID and a detail ID,
' it builds a query for that detail and fills the class lists of articles and article extensions
' for the row. Both lists are filled before the query and the import number are passed to the
' other Elabora overload.
Option Strict Off

Imports System.Collections.Generic
Imports System.Linq
Imports log4net
Imports System.Data.Linq.SqlClient

Imports GeneralClass.Lorsavia
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common
Imports System.Data.SqlClient
Imports System.Linq.Expressions
Imports stickerManager.cl

Partial Public Class SytavioBaseUtil
    Implements IBaseUtil

    ''' <summary>
    ''' Loads the chosen production detail and the article and article-extension records of the same
    ''' row, then hands the detail to the overload for processing.
    ''' </summary>
    Public Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer, ByVal IDDettaglio As Integer) Implements IBaseUtil.Elabora
        ' Copy of the row ID, used as the row filter in the two list queries below.
        Dim copiaIDRiga = IDRiga
        Dim prodDettaglioSelezionato As IEnumerable(Of ProdDettaglio)
        Try
            ' The left join from rows to details is narrowed by the det.ID filter, so rows with no
            ' detail cannot match and only the requested detail of that row and import is
            ' selected. The query is deferred and runs only when it is enumerated.
            prodDettaglioSelezionato = From rig In myDataContext.ProdRiga _
                           Group Join det In myDataContext.ProdDettaglio On det.IDProduzioneRiga Equals rig.ID Into RightTableResoult = Group _
             From det In RightTableResoult.DefaultIfEmpty
                           Where rig.IDProduzione = NumeroImportazione _
                           AndAlso rig.ID = IDRiga _
                            AndAlso det.ID = IDDettaglio _
                           Order By rig.ID, det.ID Select det
        Catch ex As Exception
            ' On failure the error is logged and a localized message is shown. The method then
            ' returns without loading the lists or calling the overload.
            logger.Error("Errore nel recupero dei dati dalla produzione con Dettaglio" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Sub
        End Try

        ' The left join keeps the row even when no article matches, so such a row adds one Nothing
        ' entry rather than leaving the list empty.
        listaArticoli = (From rig In myDataContext.ProdRiga _
                          Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group _
                        From art In RightTableResults.DefaultIfEmpty()
                         Where rig.IDProduzione = NumeroImportazione _
               AndAlso rig.ID = copiaIDRiga
                         Order By rig.ID
                         Select art).ToList()

        ' Built the same way as the article list and joined on the same article key. A row with no
        ' extension likewise yields a Nothing entry.
        listaEstensione = (From rig In myDataContext.ProdRiga _
                          Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group _
                       From est In RightTableResults.DefaultIfEmpty()
                         Where rig.IDProduzione = NumeroImportazione _
               AndAlso rig.ID = copiaIDRiga
                         Order By rig.ID
                         Select est).ToList()

        Elabora(prodDettaglioSelezionato, NumeroImportazione)
    End Sub

End Class

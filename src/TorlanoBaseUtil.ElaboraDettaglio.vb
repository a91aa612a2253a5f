' Loads one production detail, its production row, and the article and article-extension records
' linked to that row, then passes the detail set and the row's production ID to the other Elabora
' overload. If any load fails, the error is logged and shown in a message box, and the call ends
' without processing.
Imports System.Linq.Expressions
Imports stickerManager.Articolo
Imports System.Web.HttpUtility


Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil

    Public Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer, ByVal IDDettaglio As Integer) Implements IBaseUtil.Elabora
        Dim rigaLavorata As ProdRiga
        Dim dettagli As IEnumerable(Of ProdDettaglio)
        Try
            ' The Where on det.ID narrows the outer join to the one requested detail. This query
            ' is deferred, so it runs only when the overload enumerates it.
            dettagli = From r In myDataContext.ProdRiga
                       Group Join d In myDataContext.ProdDettaglio On r.ID Equals d.IDProduzioneRiga _
                          Into RightTableResoult = Group
                       From det In RightTableResoult.DefaultIfEmpty
                       Where det.ID = IDDettaglio
                       Order By r.ID, det.ID
                       Select det
            rigaLavorata = (From r In myDataContext.ProdRiga
                            Where r.ID = IDRiga).FirstOrDefault
            ' These lists are filled here with ToList, before the overload runs. A row with no
            ' matching article gives a Nothing entry.
            listaArticoli = (From rig In myDataContext.ProdRiga _
                            Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo _
                                Into RightTableResults = Group
                                From art In RightTableResults.DefaultIfEmpty
                                Where rig IsNot Nothing AndAlso rig.ID = IDRiga
                                Select art).ToList
            listaEstensione = (From rig In myDataContext.ProdRiga _
                            Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo _
                                Into RightTableResults = Group
                                From est In RightTableResults.DefaultIfEmpty
                                Where rig IsNot Nothing AndAlso rig.ID = IDRiga
                                Select est).ToList
        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con Dettaglio" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Sub
        End Try

        ' This runs only after every load above has succeeded, and passes the production ID read
        ' from the loaded row.
        Elabora(dettagli, rigaLavorata.IDProduzione)
    End Sub

End Class

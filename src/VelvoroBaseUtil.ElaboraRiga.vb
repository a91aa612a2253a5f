' Loads one production row's detail records, plus its article and article extension into shared
' class-level lists, then hands the details to the other Elabora overload; on a load failure it
' logs, alerts the user and stops.
Imports Janus.Windows.GridEX
Imports stickerManager.Utils
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing

Partial Public Class VelvoroBaseUtil
    Implements IBaseUtil


#Region "Elaborazione"

    Public Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer) Implements IBaseUtil.Elabora
        Dim numImp As Integer = NumeroImportazione
        Dim idRig As Integer = IDRiga

        Dim listaDettagli As IEnumerable(Of ProdDettaglio)
        Try
            ' Left join, so a row with no details yields a single Nothing entry. The query is not
            ' materialized here and runs only when the overload enumerates it.
            listaDettagli = From r In myDataContext.ProdRiga
                            Group Join det In myDataContext.ProdDettaglio
                            On CInt(r.ID) Equals det.IDProduzioneRiga
                            Into RightTableResoult = Group
                            From det In RightTableResoult.DefaultIfEmpty
                            Where r.IDProduzione = numImp And r.ID = idRig
                            Order By r.ID, det.ID
                            Select det


            ' Stored in a class field rather than a local, presumably for the processing overload
            ' to use; a row whose article key has no match contributes a Nothing element.
            listaArticoli = (From rig In myDataContext.ProdRiga
                             Group Join art In myDataContext.Articolo _
                             On rig.ChiaveArticolo Equals art.ChiaveArticolo _
                             Into RightTableResults = Group
                             From art In RightTableResults.DefaultIfEmpty
                             Where rig IsNot Nothing AndAlso rig.IDProduzione = numImp And rig.ID = idRig
                             Select art).ToList

            ' Same left-join shape as the article lookup, keyed on the same article key.
            listaEstensione = (From rig In myDataContext.ProdRiga
                               Group Join est In myDataContext.EstensioneArticolo _
                               On rig.ChiaveArticolo Equals est.ChiaveArticolo _
                               Into RightTableResults = Group
                               From est In RightTableResults.DefaultIfEmpty
                               Where rig IsNot Nothing AndAlso rig.IDProduzione = numImp And rig.ID = idRig
                               Select est).ToList
        Catch ex As Exception
            Logger.Error("Errore nel recupero dei dati dalla produzione con Riga" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, _
                                    frmMsgBox.tipoFinestra.Ok, _
                                    frmMsgBox.defaultposition.Si)
            ' Returning here skips processing entirely, so the shared lists may hold partial
            ' results.
            Exit Sub
        End Try


        ' Reached only when all three lookups were set up without an exception.
        Elabora(listaDettagli, numImp)
    End Sub

#End Region


End Class

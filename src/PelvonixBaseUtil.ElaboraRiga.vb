' Gathers, for one row of one import, its production detail records plus the matching article and
' article-extension records, then hands the details to the Elabora overload that takes a sequence.
' The detail query is deferred, while the two lookup lists are loaded eagerly into class-level
' fields before that hand-off.
Imports stickerManager.Common
Imports stickerManager.Pelvonix
Imports Janus.Data

Partial Public Class PelvonixBaseUtil
    Implements IBaseUtil

    Public Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer) Implements IBaseUtil.Elabora

        Dim IDImpRiga = IDRiga
        Dim Importazione = NumeroImportazione

        ' Left-joined through DefaultIfEmpty, so a row with no details still yields one Nothing
        ' element; the query only runs when the overload enumerates it, outside this Try.
        Dim righe As IEnumerable(Of ProdDettaglio)

        Try

            'recupero la riga principale di produzione
            righe = From r In myDataContext.ProdRiga _
                  Group Join det In myDataContext.ProdDettaglio On r.ID Equals det.IDProduzioneRiga Into RightTableResoult = Group _
                  From det In RightTableResoult.DefaultIfEmpty _
                  Where r.IDProduzione = Importazione And r.ID = IDImpRiga _
                  Order By r.ID, det.ID _
                  Select det

            'recupero alcuni campi che devono essere validi per l'utente          
            listaArticoli = (From rig In myDataContext.ProdRiga _
                        Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group _
                             From art In RightTableResults.DefaultIfEmpty _
                             Where rig IsNot Nothing AndAlso (rig.IDProduzione = Importazione And rig.ID = IDImpRiga) _
                             Select art).ToList

            ' Same left join as the article list: one entry per matching row, Nothing when its
            ' article key has no extension record.
            listaEstensione = (From rig In myDataContext.ProdRiga _
                    Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group _
                         From est In RightTableResults.DefaultIfEmpty _
                         Where rig IsNot Nothing AndAlso (rig.IDProduzione = Importazione And rig.ID = IDImpRiga) _
                         Select est).ToList

        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con Riga" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' Leaving here skips the overload, so nothing is processed when either lookup list
            ' fails to load.
            Exit Sub
        End Try

        'contiene tutti i campi presenti sottoforma di elenco da stampare
        Elabora(righe, Importazione)

    End Sub


End Class

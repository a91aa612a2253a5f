' Gathers the production data for one detail of one row of an import and passes it on for
' processing. The three parameters are copied into a db object, and three queries read them back
' from it. The article and extension lists are stored in fields of the class, and then the detail
' query goes to the other Elabora overload. If any query step throws, the error is logged, a
' message is shown and the overload is never called.
Partial Public Class EvdafenBaseUtil
    Implements IBaseUtil

    Public Sub Elabora(ByVal NumeroImportazione As Integer, _
                       ByVal IDRiga As Integer, _
                       ByVal IDDettaglio As Integer) Implements IBaseUtil.Elabora

        ' The queries below filter on db.sf, db.se and db.sd rather than on the parameters
        ' directly.
        Dim db As New db
        db.sf = NumeroImportazione
        db.sd = IDDettaglio
        db.se = IDRiga

        'prima devo verificare quali sono i dati che verranno esportati quindi 
        '1)ProdRiga
        '1bis)Articolo
        '1ter)EstensioneArticolo
        '2)ProdDettaglio
        Dim dettagli As IEnumerable(Of ProdDettaglio)

        Try

            ' This query is not materialized here, unlike the two lists below, so it runs only
            ' when the overload enumerates it.
            dettagli = From r In myDataContext.ProdRiga _
                        Group Join det In myDataContext.ProdDettaglio _
                        On r.ID Equals det.IDProduzioneRiga Into RightTableResoult = Group _
                        From det In RightTableResoult.DefaultIfEmpty _
                        Where ( _
                                 r.IDProduzione = db.sf And _
                                 r.ID = db.se And _
                                 det.ID = db.sd _
                             ) _
                        Order By r.ID, det.ID _
                        Select det

            ' Left join: each matching row yields its Articolo, or Nothing when no article shares
            ' its ChiaveArticolo, so the list may hold Nothing entries.
            Me.listaArticoli = (From rig In myDataContext.ProdRiga _
                               Group Join art In myDataContext.Articolo _
                               On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group _
                               From art In RightTableResults.DefaultIfEmpty _
                               Where rig IsNot Nothing AndAlso ( _
                                        rig.IDProduzione = db.sf And _
                                        rig.ID = db.se _
                                     ) _
                               Select art).ToList()
            ' Same left join as above, against EstensioneArticolo.
            Me.listaEstensione = (From rig In myDataContext.ProdRiga _
                                 Group Join est In myDataContext.EstensioneArticolo _
                                 On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group _
                                 From est In RightTableResults.DefaultIfEmpty _
                                 Where rig IsNot Nothing AndAlso ( _
                                          rig.IDProduzione = db.sf And _
                                          rig.ID = db.se _
                                       ) _
                                 Select est).ToList()


        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con Dettaglio" + vbCrLf + ex.Message)

            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, _
                                      frmMsgBox.tipoFinestra.Ok, _
                                      frmMsgBox.defaultposition.Si)
            ' Returning here leaves the overload uncalled, so nothing is processed after a failed
            ' load.
            Exit Sub

        End Try

        Elabora(dettagli, db.sf)


    End Sub

End Class

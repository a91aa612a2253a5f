' Loads the data for one import row and one detail record, then hands processing to the other
' Elabora overload. It builds a query for the ProdDettaglio record and fills the listaArticoli and
' listaEstensione fields with the row's Articolo and EstensioneArticolo matches. Only then does it
' call the overload with the detail query and the import number. If any step throws, it logs the
' error, shows a message and stops.
Imports log4net

Partial Public Class PelvonixBaseUtil
    Implements IBaseUtil


    ''' <summary>
    ''' Elabora lo sticker per una specifica riga ordinamento
    ''' </summary>
    ''' <param name="NumeroImportazione">Numero di dialog id dell'ultima importazione</param>
    ''' <param name="IDRiga">ID della riga dell'ordinamento</param>
    ''' <param name="IDDettaglio">ID della tabella ProdDettaglio</param>
    ''' <remarks></remarks>
    Public Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer, ByVal IDDettaglio As Integer) Implements IBaseUtil.Elabora
        ' Declared outside the Try so the overload call after the block can still use it.
        Dim qProdDet As IEnumerable(Of ProdDettaglio)
        Try
            ' il join è messo a forza uguale a ProdDettaglio.IDProduzioneRiga, ma resta OuterJOIN
            qProdDet = From r In myDataContext.ProdRiga
                       Group Join d In myDataContext.ProdDettaglio
                        On r.ID Equals d.IDProduzioneRiga
                       Into RightTableResoult = Group
                       From det In RightTableResoult.DefaultIfEmpty
                       Where r.IDProduzione = NumeroImportazione And r.ID = IDRiga And det.ID = IDDettaglio
                       Order By r.ID, det.ID
                       Select det

            ' Left join: if the row's ChiaveArticolo has no Articolo, the list still gets one
            ' Nothing entry for that row instead of being empty.
            Dim qProd = From rig In myDataContext.ProdRiga
                    Group Join art In myDataContext.Articolo
                    On rig.ChiaveArticolo Equals art.ChiaveArticolo
                    Into RightTableResults = Group
                    From art In RightTableResults.DefaultIfEmpty
                    Where rig IsNot Nothing AndAlso (rig.IDProduzione = NumeroImportazione And rig.ID = IDRiga)
                    Select art
            listaArticoli = qProd.ToList

            Dim qProdEst = From rig In myDataContext.ProdRiga
                    Group Join est In myDataContext.EstensioneArticolo
                    On rig.ChiaveArticolo Equals est.ChiaveArticolo
                    Into RightTableResults = Group
                    From est In RightTableResults.DefaultIfEmpty
                    Where rig IsNot Nothing AndAlso (rig.IDProduzione = NumeroImportazione And rig.ID = IDRiga)
                    Select est
            listaEstensione = qProdEst.ToList()

        Catch ex As Exception
            ' Only the exception message is logged, not the stack trace; Exit Sub keeps the
            ' overload from running after a failed load.
            logger.Error("Errore nel recupero dei dati dalla produzione con Dettaglio" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Sub
        End Try

        ' The detail query is deferred and runs only when the overload enumerates it, so errors
        ' from it are not caught above.
        Elabora(qProdDet, NumeroImportazione)
    End Sub

End Class

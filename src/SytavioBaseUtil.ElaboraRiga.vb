' Loads one production row's detail lines, articles and article extensions, then passes the
' details to the two-argument Elabora overload. The article and extension lists are stored in
' class fields, so they are filled before the overload runs.
Imports System.Linq

Partial Public Class SytavioBaseUtil
    Implements IBaseUtil


    Public Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer) Implements IBaseUtil.Elabora
        Dim sp As Integer = NumeroImportazione
        Dim so As Integer = IDRiga
        Dim dea As IEnumerable(Of ProdDettaglio)
        Try
            ' The left join keeps the row even when it has no details, so this sequence can yield
            ' Nothing. It is only defined here and is enumerated later by the overload, outside
            ' this Try.
            dea = From r In myDataContext.ProdRiga
                  Group Join det In myDataContext.ProdDettaglio On r.ID Equals det.IDProduzioneRiga Into RightTableResoult = Group
                  From det In RightTableResoult.DefaultIfEmpty
                  Where r.IDProduzione = sp And r.ID = so
                  Order By r.ID, det.ID
                  Select det
            ' ToList runs these queries now, so their failures reach the Catch below.
            listaArticoli = (From rig In myDataContext.ProdRiga
                    Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group
                    From art In RightTableResults.DefaultIfEmpty
                    Where rig IsNot Nothing AndAlso (rig.IDProduzione = sp And rig.ID = so)
                    Select art).ToList()
            listaEstensione = (From rig In myDataContext.ProdRiga
                    Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group
                    From est In RightTableResults.DefaultIfEmpty
                    Where rig IsNot Nothing AndAlso (rig.IDProduzione = sp And rig.ID = so)
                    Select est).ToList()
        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con Riga" & vbCrLf & ex.Message)
            Call frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' Exiting skips the overload. If only the extension query failed, listaArticoli
            ' already holds the new results.
            Exit Sub
        End Try
        Call Elabora(dea, sp)
    End Sub
End Class

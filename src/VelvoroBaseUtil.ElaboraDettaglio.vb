Imports Janus.Windows
Imports System.Data.SqlClient
Imports MRG.Controls.UI.LoadingCircle
Imports System.Linq.Expressions
Imports System.Web
Imports stickerManager.Mag

Partial Public Class VelvoroBaseUtil
    Implements IBaseUtil

    ''' <summary>
    ''' Builds the PrintPDF rows for one detail of one import row. It selects the matching detail
    ''' and loads that row's article and extension lists, which the PrintPDF builder reads while it
    ''' fills each field.
    ''' </summary>
    Public Sub Elabora(NumeroImportazione As Integer, IDRiga As Integer, IDDettaglio As Integer) Implements IBaseUtil.Elabora

        ' This holds a deferred query that runs only when the builder enumerates it, so its
        ' database errors are raised there and are not caught by this Try.
        Dim qProduzione As IEnumerable(Of ProdDettaglio)
        Try

            ' The filter on det.ID drops rows that have no detail, so a row with no matching
            ' detail yields no items and no PrintPDF rows.
            qProduzione = (From r In myDataContext.ProdRiga Group Join d In myDataContext.ProdDettaglio On r.ID Equals d.IDProduzioneRiga Into RightTableResoult = Group
                           From det In RightTableResoult.DefaultIfEmpty
                           Where r.IDProduzione = NumeroImportazione And r.ID = IDRiga And det.ID = IDDettaglio
                           Order By r.ID, det.ID
                           Select det)

            ' Left join: a row with no matching article still yields one Nothing element rather
            ' than an empty list.
            listaArticoli = (From rig In myDataContext.ProdRiga Group Join art In myDataContext.Articolo On rig.ChiaveArticolo Equals art.ChiaveArticolo Into RightTableResults = Group
                           From art In RightTableResults.DefaultIfEmpty
                           Where rig IsNot Nothing AndAlso (rig.IDProduzione = NumeroImportazione And rig.ID = IDRiga)
                             Select art).ToList

            ' Same left join for extensions, so missing extension data gives a Nothing element.
            listaEstensione = (From rig In myDataContext.ProdRiga Group Join est In myDataContext.EstensioneArticolo On rig.ChiaveArticolo Equals est.ChiaveArticolo Into RightTableResults = Group
                           From est In RightTableResults.DefaultIfEmpty
                           Where rig IsNot Nothing AndAlso (rig.IDProduzione = NumeroImportazione And rig.ID = IDRiga)
                             Select est).ToList

        Catch ex As Exception
            logger.Error("Errore nel recupero dei dati dalla produzione con Dettaglio" & vbNewLine & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' Returns without processing, leaving any earlier assignments in place.
            Exit Sub
        End Try
        ' This is reached only when both lists loaded. The builder clears earlier PrintPDF rows
        ' before it writes new ones.
        Elabora(qProduzione, NumeroImportazione)

    End Sub

End Class

' Fills the production grid with one summary row per imported production, reading production rows
' through myDataContext and binding the result to BindingSource1. The query is picked by the
' configured production manager name, because each import format keeps its descriptive values and
' quantity in different R columns. An optional article code narrows the list to productions that
' contain that article. For the NECTA format, the IDs of matching detail rows go to
' RicaricaDettaglio instead. After binding, the grid column captions are loaded and the first row
' is selected, and any failure is logged and reported to the user.
Imports log4net
Imports Janus.Windows.GridEX
Imports System.Linq
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient

Partial Public Class frmStampaProduzione
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Passing nothing or an empty string lists all productions. Any other value is used as an
    ''' exact article key filter.
    ''' </summary>
    Private Sub CaricaListaImportazioni(Optional ByVal strArticolo As String = "")

        Try
            ' The manager name is upper-cased before matching, so configuration values that differ
            ' only in letter case still pick the same branch. Names not listed fall to Case Else.
            Select Case UCase(stickerManager.Manager.CFGManager.ProduzioneManager)
                Case "NECTAIMPORTMANAGER"
                    If strArticolo = "" Then
                        ' Rows are grouped by production, two descriptive columns and the full
                        ' insert timestamp, so rows of one production with different DataIns
                        ' values give separate lines. Qta adds R006 as Long in each group: three
                        ' rows with R006 of 2, 3 and 4 give Qta 9.
                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R004, appRiga.R005, Data = appRiga.DataIns _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R004, R005, DataImp = Data.ToShortDateString, Qta = appRighe.Sum(Function(appRiga) CLng(appRiga.R006))
                    Else
                        ' In this format the filter applies to the detail table. The IDs of
                        ' ProdDettaglio rows whose D004 equals the article are passed to
                        ' RicaricaDettaglio, and BindingSource1 is not rebound.
                        RicaricaDettaglio((From filtro In myDataContext.ProdDettaglio Where filtro.D004 = strArticolo).Select(Function(filtro) filtro.ID).ToList)


                    End If
                Case "ELBAIMPORTMANAGER"
                    If strArticolo = "" Then
                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R005, appRiga.R008, Data = appRiga.DataIns _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R005, R008, DataImp = Data.ToShortDateString, Qta = appRighe.Sum(Function(appRiga) CLng(appRiga.R007))
                    Else
                        ' The inner query yields each IDProduzione that has at least one row with
                        ' the given ChiaveArticolo. The grouping returns each ID once, so the join
                        ' keeps the summary groups of those productions without duplicating them.
                        ' Qta still sums R007 over every row of the group, not only the rows of
                        ' the filtered article.
                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R005, appRiga.R008, Data = appRiga.DataIns _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R005, R008, DataImp = Data.ToShortDateString, Qta = appRighe.Sum(Function(appRiga) CLng(appRiga.R007)) _
                    Join appFiltro In (From filtro In myDataContext.ProdRiga _
                                       Where filtro.ChiaveArticolo = strArticolo _
                                       Group filtro By filtro.IDProduzione Into filtri = Group _
                                       Select IDProduzione) _
                    On IDProduzione Equals appFiltro

                    End If
                ' Without a filter, this format groups by more key columns, including
                ' ChiaveArticolo and Stato, and shows no quantity. With a filter, it uses the
                ' R005/R008/R007 layout plus Stato, so the grid columns depend on whether an
                ' article is given.
                Case "ELCOIMPORTMANAGER"
                    If strArticolo = "" Then
                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R002, appRiga.R004, appRiga.ChiaveArticolo, appRiga.R009, appRiga.R005, appRiga.R006, Data = appRiga.DataIns, appRiga.Stato _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R002, R004, ChiaveArticolo, R009, R005, R006, DataImp = Data.ToShortDateString, Stato


                    Else
                        'Questa versione del codice viene usata se si vuol filtrare per Codice Articolo

                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R005, appRiga.R008, Data = appRiga.DataIns, appRiga.Stato _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R005, R008, DataImp = Data.ToShortDateString, Qta = appRighe.Sum(Function(appRiga) CLng(appRiga.R007)), Stato _
                    Join appFiltro In (From filtro In myDataContext.ProdRiga _
                                       Where filtro.ChiaveArticolo = strArticolo _
                                       Group filtro By filtro.IDProduzione Into filtri = Group _
                                       Select IDProduzione) _
                    On IDProduzione Equals appFiltro

                    End If
                ' Same columns, quantity and article join as the ELBA branch; only the configured
                ' name differs.
                Case "PELVONIXIMPORTMANAGER"
                    If strArticolo = "" Then

                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R005, appRiga.R008, Data = appRiga.DataIns _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R005, R008, DataImp = Data.ToShortDateString, Qta = appRighe.Sum(Function(appRiga) CLng(appRiga.R007))
                    Else
                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R005, appRiga.R008, Data = appRiga.DataIns _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R005, R008, DataImp = Data.ToShortDateString, Qta = appRighe.Sum(Function(appRiga) CLng(appRiga.R007)) _
                    Join appFiltro In (From filtro In myDataContext.ProdRiga _
                                       Where filtro.ChiaveArticolo = strArticolo _
                                       Group filtro By filtro.IDProduzione Into filtri = Group _
                                       Select IDProduzione) _
                    On IDProduzione Equals appFiltro
                    End If

                ' Any other manager groups by R002 and R003 and still sums R007 for Qta, with the
                ' same article join when a filter is given.
                Case Else
                    If strArticolo = "" Then
                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R002, appRiga.R003, Data = appRiga.DataIns _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R002, R003, DataImp = Data.ToShortDateString, Qta = appRighe.Sum(Function(appRiga) CLng(appRiga.R007))
                    Else
                        BindingSource1.DataSource = From appRiga In myDataContext.ProdRiga _
                                                    Group appRiga _
                                                        By appRiga.IDProduzione, appRiga.R002, appRiga.R003, Data = appRiga.DataIns _
                                                        Into appRighe = Group _
                                                         Select IDProduzione, R002, R003, DataImp = Data.ToShortDateString, Qta = appRighe.Sum(Function(appRiga) CLng(appRiga.R007)) _
                    Join appFiltro In (From filtro In myDataContext.ProdRiga _
                                       Where filtro.ChiaveArticolo = strArticolo _
                                       Group filtro By filtro.IDProduzione Into filtri = Group _
                                       Select IDProduzione) _
                    On IDProduzione Equals appFiltro

                    End If
            End Select


            ' Captions are loaded under the "ProdTestata" key after every branch, including the
            ' NECTA filter branch that did not rebind the source.
            GridUtils.caricaNomiColonna(grdProduzioni, "ProdTestata")
            ' Row 0 is selected only when the grid has rows, so an empty result leaves no current
            ' row to set.
            If grdProduzioni.RowCount > 0 Then grdProduzioni.Row = 0
        Catch ex As Exception
            ' Any exception inside the Try, from building or binding a query to loading captions,
            ' is logged as Fatal together with the exception. The user then sees a localized OK
            ' message box, and the method returns normally, so callers never see the error.
            log4net.LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nella selezione delle produzioni.", ex)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

    End Sub

End Class

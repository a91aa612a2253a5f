' Shows the production lines of the plant read from configuration in a grid, so they can be viewed
' or edited. When the constructor gets a list of line states, the grid shows that list and no rows
' can be added. Otherwise the grid binds to a query on the shared data context, and the grid
' events register inserts and deletes with it. OK submits the pending changes and closes. Closing
' with pending changes asks the user whether to save them. Save errors are logged and shown to the
' user.
Imports System.Windows
Imports log4net

Public Class dlgGestioneLinee

    ''' <summary>
    ''' Shared by every handler: it tracks the inserts, updates and deletes until SubmitChanges
    ''' runs.
    ''' </summary>
    Private mydatactx As New stickerDBDataContext
    Private stabilimento As String = Nothing
    ''' <summary>
    ''' When not Nothing, Load binds the grid to this list instead of querying the data context.
    ''' </summary>
    Private statolinee As List(Of getGestioneLineeProdResult) = Nothing

    Private Sub dlgGestioneLinee_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' AndAlso means the prompt appears only when the change set is not empty. After a
            ' successful OK the set is empty, so the closing that follows asks nothing.
            If (mydatactx.GetChangeSet.Updates.Count > 0 Or mydatactx.GetChangeSet.Inserts.Count > 0 Or _
                    mydatactx.GetChangeSet.Deletes.Count > 0) AndAlso frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.dlgGestioneLinee_001, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.No) Then
                mydatactx.SubmitChanges()
            End If
        Catch ex As Exception
            LogManager.GetLogger("dlgGestioneLinee").Error("Errore in salvataggio dati gestione linee di produzione", ex)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.dlgGestioneLinee_002 & vbNewLine & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

    End Sub

    Private Sub dlgGestioneStampaPerLinea_Load(sender As Object, e As EventArgs) Handles Me.Load

        frmMain.StileApplicazione.AddControl(Me, True)

        Me.grdLineeProd.RootTable.Columns("DataIns").Visible = False
        Me.grdLineeProd.RootTable.Columns("UserIns").Visible = False
        Me.grdLineeProd.RootTable.Columns("DataMod").Visible = False
        Me.grdLineeProd.RootTable.Columns("UserMod").Visible = False

        Me.grdLineeProd.RootTable.Columns("stampaSchemi").HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center

        GridUtils.caricaNomiColonna(Me.grdLineeProd, "gestioneLineeProd")

        ' With a list passed in, no new rows can be added and Linea cannot be selected.
        If statolinee IsNot Nothing Then
            GestioneLineeProdBindingSource.DataSource = statolinee
            GestioneLineeProdBindingSource.AllowNew = False
            Me.grdLineeProd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            Me.grdLineeProd.RootTable.Columns("Linea").Selectable = False
        Else


            ' The query is limited to the configured plant and ordered by line.
            GestioneLineeProdBindingSource.DataSource = From l As GestioneLineeProd In mydatactx.GestioneLineeProd _
               Where (l.Stabilimento = stabilimento) _
               Order By l.Stabilimento, l.Linea Select l

            ' These are defaults for new rows. Now is read once at load, so every row added in
            ' this session gets the load time.
            Me.grdLineeProd.RootTable.Columns("Stabilimento").DefaultValue = stabilimento
            Me.grdLineeProd.RootTable.Columns("Linea").DefaultValue = "0"
            Me.grdLineeProd.RootTable.Columns("UserIns").DefaultValue = My.User.Name
            Me.grdLineeProd.RootTable.Columns("DataIns").DefaultValue = Now
            Me.grdLineeProd.RootTable.Columns("UserMod").DefaultValue = My.User.Name
            Me.grdLineeProd.RootTable.Columns("DataMod").DefaultValue = Now

        End If
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Public Sub New(Optional statoLinee As List(Of getGestioneLineeProdResult) = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.statolinee = statoLinee
        ' Leading zeros are removed, so a code of "007" becomes "7" and is compared with
        ' Stabilimento in that form.
        Me.stabilimento = Manager.CFGManager.CodStabilimento.TrimStart("0"c)
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            ' If SubmitChanges throws, the handler skips setting the result and closing, so the
            ' form stays open with the edits still pending.
            If mydatactx.GetChangeSet.Updates.Count > 0 Or mydatactx.GetChangeSet.Inserts.Count > 0 Or _
                                     mydatactx.GetChangeSet.Deletes.Count > 0 Then
                mydatactx.SubmitChanges()
            End If
            Me.DialogResult = Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            LogManager.GetLogger("dlgGestioneLinee").Error("Errore in salvataggio dati gestione linee di produzione", ex)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.dlgGestioneLinee_002 & vbNewLine & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Sub

    Private Sub grdLineeProd_AddingRecord(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles grdLineeProd.AddingRecord
        ' Counts the grid rows whose Linea equals the Linea of the current row. For example, if
        ' line "3" already exists and the new row also has "3", the count is at least 1 and the
        ' add is cancelled.
        If CInt(grdLineeProd.GetTotal(Me.grdLineeProd.RootTable.Columns("Linea"), Janus.Windows.GridEX.AggregateFunction.Count, _
                                 New Janus.Windows.GridEX.GridEXFilterCondition(Me.grdLineeProd.RootTable.Columns("Linea"), Janus.Windows.GridEX.ConditionOperator.Equal, _
                                                                                  Me.grdLineeProd.GetRow.Cells("Linea").Value))) > 0 Then
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.dlgGestioneLinee_003, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            e.Cancel = True

        End If
    End Sub

    Private Sub grdLineeProd_DeletingRecord(sender As Object, e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles grdLineeProd.DeletingRecord
        ' The current bound item is only marked for deletion here. The row is removed from the
        ' database at the next SubmitChanges.
        mydatactx.GestioneLineeProd.DeleteOnSubmit(DirectCast(GestioneLineeProdBindingSource.Current, GestioneLineeProd))

    End Sub

    Private Sub grdLineeProd_RecordAdded(sender As Object, e As System.EventArgs) Handles grdLineeProd.RecordAdded
        ' The new bound item is registered with the context, so the next SubmitChanges inserts it.
        mydatactx.GestioneLineeProd.InsertOnSubmit(DirectCast(GestioneLineeProdBindingSource.Current, GestioneLineeProd))

    End Sub

    Private Sub grdLineeProd_RecordUpdated(sender As Object, e As System.EventArgs) Handles grdLineeProd.RecordUpdated
        ' Pushes the grid's edits into the bound object, so the context sees them as updates.
        Me.grdLineeProd.UpdateData()
    End Sub

End Class

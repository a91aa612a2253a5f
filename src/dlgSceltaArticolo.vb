' Lets the user pick articles from a grid bound to Articolo records, asking for each quantity
' through dlgQtaArticolo. Whether produzioneForm is set picks the mode. In selection mode
' (selezionaArticolo, selezionaArticolo2), chosen articles and quantities build up in result,
' which the caller reads once the modal dialog closes. In production mode (aggiungiArticolo), each
' double-click passes a row straight to the production form.
Imports Janus.Windows.GridEX
Imports stickerManager.Manager

Public Class dlgSceltaArticolo
    ''' <summary>
    ''' Cleared before each ShowDialog and handed back afterwards; both the double-click and OK
    ''' handlers append here, so one session can return several entries.
    ''' </summary>
    Dim result As New List(Of ArticoloResult)
    Dim produzioneForm As frmImportazioneProduzione
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalva.Click
        ' In production mode, rows were already passed on by double-click, so OK only closes the
        ' dialog.
        If produzioneForm Is Nothing Then
            If GridEXArticoli.CurrentRow IsNot Nothing AndAlso GridEXArticoli.CurrentRow.RowType = RowType.Record Then
                Dim dlg1 As New dlgQtaArticolo(GridEXArticoli.GetValue("chiaveArticolo"))
                dlg1.ShowDialog()
                ' The current row is added only if the quantity dialog returns OK; the dialog
                ' itself closes with OK either way.
                If dlg1.DialogResult = DialogResult.OK Then
                    Dim qta As Integer = dlg1.getQta
                    Dim r As New ArticoloResult(GridEXArticoli.CurrentRow.DataRow, qta)
                    result.Add(r)
                End If
                dlg1.Dispose()
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()

        End If
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEsci.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Public Function selezionaArticolo2(codice As String) As List(Of ArticoloResult)

        ' The query runs only while the binding source is empty, so on a reused instance a later
        ' codice is ignored: after a first call with "AB", a call with "CD" still lists the AB
        ' articles.
        If Me.BindingSourceArticolo.Count = 0 Then
            Dim con As New stickerDBDataContext()
            Me.BindingSourceArticolo.DataSource = From objs In con.Articolo _
                                               Where objs.ChiaveArticolo.StartsWith(codice) _
                                               Select objs
        End If
        result.Clear()

        ShowDialog()

        Return result
    End Function
    Public Sub aggiungiArticolo(ByVal prodForm As frmImportazioneProduzione)

        If Me.BindingSourceArticolo.Count = 0 Then
            Dim con As New stickerDBDataContext()

            Me.BindingSourceArticolo.DataSource = From objs In con.Articolo _
                                                Select objs

        End If
        result.Clear()
        ' produzioneForm is set only for the length of the modal ShowDialog, which switches the
        ' handlers into production mode; clearing it afterwards returns the instance to selection
        ' mode.
        produzioneForm = prodForm
        ShowDialog()
        produzioneForm = Nothing

    End Sub

    Shared Function selezionaArticolo(ByVal codice As String) As List(Of ArticoloResult)

        ' A new dialog is built on each call, so the codice filter always applies; the result
        ' reference is taken before Dispose.
        Dim frmSceltaArticolo As New dlgSceltaArticolo
        Dim con As New stickerDBDataContext()

        frmSceltaArticolo.BindingSourceArticolo.DataSource = From objs In con.Articolo _
                                               Where objs.ChiaveArticolo.StartsWith(codice) _
                                               Select objs
        frmSceltaArticolo.result.Clear()

        frmSceltaArticolo.ShowDialog()
        Dim ret = frmSceltaArticolo.result
        frmSceltaArticolo.Dispose()
        Return ret


    End Function
    Public Class ArticoloResult
        Public Sub New(articolo As Articolo, qta As Integer)
            Me.articolo = articolo
            Me.qta = qta
        End Sub
        Public articolo As Articolo
        Public qta As Integer
    End Class

    Private Sub dlgSceltaArticolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        frmMain.StileApplicazione.AddControl(Me, True)
        GridUtils.caricaNomiColonna(Me.GridEXArticoli, "Articolo")
    End Sub

    Private Sub GridEXArticoli_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEXArticoli.DoubleClick
        If GridEXArticoli.CurrentRow IsNot Nothing AndAlso GridEXArticoli.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' With ChiediDatiRiga on, a double-click acts only in production mode and does nothing
            ' in selection mode.
            If CFGManager.ChiediDatiRiga Then

                If produzioneForm IsNot Nothing Then
                    Dim prodRiga As New ProdRiga
                    ' RigaModello's properties are copied into a fresh ProdRiga, so the quantity
                    ' dialog opens on the template values without changing the template itself.
                    Dotnet.Commons.Reflection.ObjectUtils.CopyProperties(produzioneForm.RigaModello, prodRiga)

                    Dim dlg1 As New dlgQtaArticolo(GridEXArticoli.GetValue("chiaveArticolo"), prodRiga)
                    dlg1.ShowDialog()
                    If dlg1.DialogResult = DialogResult.OK Then

                        produzioneForm.aggiungiArticoloAProduzione(dlg1.GetNuovaRiga)

                    End If
                    dlg1.Dispose()
                End If

            Else
                Dim dlg1 As New dlgQtaArticolo(GridEXArticoli.GetValue("chiaveArticolo"))
                dlg1.ShowDialog()
                Dim qta As Integer = dlg1.getQta

                If dlg1.DialogResult = DialogResult.OK Then
                    Dim r As New ArticoloResult(GridEXArticoli.CurrentRow.DataRow, qta)
                    If produzioneForm IsNot Nothing Then

                        ' A zero or negative quantity is refused with a message only here; in
                        ' selection mode, any quantity returned with OK is appended.
                        If qta > 0 Then

                            produzioneForm.aggiungiArticoloAProduzione(r)
                        Else
                            frmMsgBox.MostraMessaggio("Impossibile inserire quantità negative o nulle", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                        End If


                    Else
                        ' Appending does not close the dialog, so several articles can be
                        ' collected before OK, and OK may add the current row one more time.
                        result.Add(r)
                    End If


                End If
                dlg1.Dispose()
            End If
        End If
    End Sub

    Private Sub GridEXArticoli_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEXArticoli.FormattingRow

    End Sub
End Class

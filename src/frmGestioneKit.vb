' Edits the GestionaleKit table in a grid and saves or discards the edits. Load fills the dataset
' table through its table adapter; both buttons flush the grid's open edit, then ask for
' confirmation only when the dataset has changes, and OK writes them back through the same
' adapter.
Imports log4net
Imports Janus.Windows.GridEX

Public Class frmGestioneKit
    Private Shared ReadOnly logger As ILog = LogManager.GetLogger("GestioneKit")


    Private Sub frmGestioneKit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.GestionaleKitTableAdapter.Fill(Me.StickerDB_ForniDataSet.GestionaleKit)
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        ' The cell being edited is written to its row first, so HasChanges sees it.
        Me.GridEX1.UpdateData()
        If Me.StickerDB_ForniDataSet.HasChanges Then
            ' Answering no keeps the form open with the edits intact.
            If frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmGestioneKit_001, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si) Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Same flush as on exit, so an edit still open in a cell is saved too.
        Me.GridEX1.UpdateData()
        Try
            If Me.StickerDB_ForniDataSet.HasChanges Then
                If frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmGestioneKit_002, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si) Then
                    ' If Update throws, the form stays open, and the catch logs the error and
                    ' shows an OK-only notice.
                    Dim res As Integer = Me.GestionaleKitTableAdapter.Update(Me.StickerDB_ForniDataSet.GestionaleKit)
                    Me.Close()
                End If
            Else
                Me.Close()
            End If
        Catch ex As Exception
            logger.Error("Errore nel salvataggio dei KIT" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmGestioneKit_003, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Sub
End Class

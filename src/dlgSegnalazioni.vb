' Shows notices in a grid, keeps a count label in step with the grid's filter, and exports the
' first cell of the grid's rows to a text file. The constructor stores the label's designer text
' as a suffix, and each filter change puts the row count in front of it. Export failures are
' logged and shown in a message box.
Imports System.Windows.Forms
Imports log4net
Imports Janus.Windows.FilterEditor
Public Class dlgSegnalazioni
    Dim testoAvviso As String = ""
    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub dlgSegnalazioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        frmMain.StileApplicazione.AddControl(Me, True)
    End Sub

    Private Sub grdSegnalazione_FilterApplied(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSegnalazione.FilterApplied
        ' With 12 rows left after filtering and a suffix of "avvisi", the label reads "12 avvisi".
        lblNumAvvisi.Text = grdSegnalazione.GetRows().Count() & " " & testoAvviso
    End Sub

    Public Sub New()
        InitializeComponent()
        ' This must run after InitializeComponent, because the label has no designer text before
        ' it.
        testoAvviso = lblNumAvvisi.Text
    End Sub

    Private Sub cmdEsportaSegnalazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsportaSegnalazioni.Click
        Dim results As DialogResult
        Dim append As Boolean
        Dim row As Janus.Windows.GridEX.GridEXRow
        Try

            results = Me.dlgSaveFileTXT.ShowDialog()
            If results = DialogResult.Cancel Or results = DialogResult.No Then
                Return
            End If
            ' An empty file name writes nothing.
            If Me.dlgSaveFileTXT.FileName = "" Then
            Else
                ' The first row overwrites any existing file and later rows append to it, so each
                ' export replaces earlier content.
                append = False
                For Each row In grdSegnalazione.GetRows()
                    My.Computer.FileSystem.WriteAllText(Me.dlgSaveFileTXT.FileName, row.Cells(0).Value & vbNewLine, append)
                    append = True
                Next
            End If
        Catch ex As Exception
            LogManager.GetLogger("Segnalazioni").[Error]("Errore nell'esportazione degli avvisi.", ex)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.dlgSegnalazioni_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Sub
End Class

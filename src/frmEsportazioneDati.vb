''' <summary>
''' Lets the user pick a stored SQL query, run it, view the rows in a grid and export them to a
''' file. On load the combo box is filled from TestiDesVar rows keyed "Query". Changing the
''' selection runs the selected value as SQL on a new connection, loads the rows into a DataTable
''' given to BindingSource1 and rebuilds the grid's columns. The export button writes the grid's
''' contents through GridEXExporter1 to the file chosen in xlsSaveFile.
''' </summary>
Public Class frmEsportazioneDati

    Private Shared ReadOnly logger As log4net.ILog = log4net.LogManager.GetLogger("frmEsportazioneDati")
    ''' <summary>
    ''' In the shown code this context is used only to read the list of queries; the queries
    ''' themselves run over a separate SqlConnection.
    ''' </summary>
    Private PDFdataContext As New stickerDBDataContext

    Private Sub frmEsportazioneDati_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call CaricaComboQuery()
    End Sub

    Private Sub CaricaComboQuery()
        ' The Note column is exposed as Query and holds the SQL text for each description.
        cmbQuery.DataSource = PDFdataContext.TestiDesVar.Where(Function(Elemento) Elemento.Chiave = "Query").Select(Function(Elemento) New With {Elemento.Descrizione, .Query = Elemento.Note})
    End Sub


    Private Sub cmbQuery_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbQuery.SelectedIndexChanged
        Try
            ' An empty list or cleared selection unbinds the grid instead of running a query.
            If cmbQuery.SelectedItem Is Nothing Then
                grdQuery.DataSource = Nothing


            Else
                Dim sqlCmd As SqlClient.SqlCommand
                Using conn As New SqlClient.SqlConnection(My.Settings.stickerDBConnectionString) 'Get your connection string 
                    conn.Open()
                    ' The selected value is executed verbatim as SQL, so empty or malformed text
                    ' throws and ends in the Catch below.
                    sqlCmd = New SqlClient.SqlCommand(CStr(cmbQuery.SelectedValue), conn)
                    ' Loaded into a table first: bound straight to the reader, the grid shows no rows under Mono.
                    Dim tabella As New DataTable
                    tabella.Load(sqlCmd.ExecuteReader())
                    BindingSource1.DataSource = tabella
                    ' Columns are rebuilt on every run because each query can return a different
                    ' set of columns.
                    grdQuery.RetrieveStructure()
                    grdQuery.Refresh()
                    conn.Close()
                End Using

            End If
        Catch ex As Exception
            Call frmMsgBox.MostraMessaggio("Errore nel recupero dati.", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Me.Cursor = Cursors.Default
            logger.Error("Errore nel recupero dati dalla query di selezione.", ex)
        End Try


    End Sub

    Private Sub btnEsporta_Click(sender As System.Object, e As System.EventArgs) Handles btnEsporta.Click
        If frmMsgBox.MostraMessaggio("Attenzione: l'operazione dipende dal numero di righe visualizzate. " & vbCrLf & "L'esportazione potrebbe richidere alcuni minuti. Continuare?", frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.No) Then
            If xlsSaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                Try
                    Me.Cursor = Cursors.WaitCursor
                    ' File.Create replaces any existing file with the chosen name.
                    Using outputstream As System.IO.FileStream = System.IO.File.Create(xlsSaveFile.FileName)
                        GridEXExporter1.Export(outputstream)
                        outputstream.Close()
                    End Using

                    ' The cursor is reset here and in the Catch so it does not stay on the wait
                    ' cursor after either outcome.
                    Me.Cursor = Cursors.Default
                    Call frmMsgBox.MostraMessaggio("Esportazione Terminata", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    logger.Error("Errore nell'esportazione in Excel dell'anagrafica articolo.", ex)
                    Call frmMsgBox.MostraMessaggio("Errore nell'esportazione dei dati.", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                End Try
            End If

        End If


    End Sub

    Private Sub GridEXFieldChooserControl1_Click(sender As System.Object, e As System.EventArgs)

    End Sub


End Class

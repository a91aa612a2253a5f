Imports System.IO
Imports log4net
Imports iTextSharp.text.pdf
Imports Janus.Windows.GridEX

''' <summary>
''' Moduli PDF delle etichette (ModuliPDF) e mappa dei loro campi: in stampa ogni campo AcroForm del
''' modulo (MappaModuli.CampoModulo) riceve il valore della colonna di PrintPDF indicata in
''' CampoInterno. Per ogni modulo tiene anche i codici del gestionale per stabilimento
''' (GestionaleModuli, IDModulo = ModuliPDF.ID).
''' </summary>
Public Class frmGestioneModuliPDF
    Private Shared ReadOnly logger As ILog = LogManager.GetLogger("GestioneModuliPDF")

    ' Elenco dei moduli (solo lettura).
    Private dataContext As New ModuliPDFDataContext
    ' Mappa e codici del modulo mostrato: nuovo a ogni cambio di modulo, così le modifiche non
    ' salvate di un modulo non finiscono nel salvataggio di un altro.
    Private ctxModulo As New ModuliPDFDataContext
    Private moduloCorrente As ModuliPDF
    ' Campi del modulo mostrato: CampoModulo (nome del campo AcroForm), CampoInterno (colonna Pnnn).
    Friend tabellaMappa As DataTable
    Private caricamento As Boolean

    ''' <summary>
    ''' Anche alla riapertura (frmMain usa l'istanza predefinita) i dati vengono riletti.
    ''' </summary>
    Private Sub frmGestioneModuliPDF_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub

        ' Colonne di PrintPDF con la loro etichetta nella lingua base; la voce vuota toglie il campo
        ' dalla mappa.
        Dim colonne As New GridEXValueListItemCollection
        colonne.Add("", "")
        For Each campo As CampiProduzione In From c In dataContext.CampiProduzione Where c.Tabella = "PrintPDF" AndAlso c.Lingua = Manager.CFGManager.LinguaBase Order By c.Campo Select c
            colonne.Add(campo.Campo, campo.Traduzione & " (" & campo.Campo & ")")
        Next
        grdMappa.RootTable.Columns("CampoInterno").HasValueList = True
        grdMappa.RootTable.Columns("CampoInterno").ValueList.PopulateValueList(colonne, "Value", "Text")
        grdMappa.RootTable.Columns("CampoInterno").ValueList.ReplaceValues = True
        grdGestionale.RootTable.Columns("IDStabilimento").DefaultValue = Manager.CFGManager.CodStabilimento

        caricaElencoModuli(Nothing, False)
    End Sub

    ''' <summary>
    ''' Rilegge l'elenco dei moduli e mostra quello con idModulo (o il primo). Con proponiMappa i campi
    ''' senza mappa ricevono la colonna di PrintPDF la cui etichetta è uguale al nome del campo.
    ''' </summary>
    Private Sub caricaElencoModuli(ByVal idModulo As Integer?, ByVal proponiMappa As Boolean)
        caricamento = True
        Try
            ' Contesto nuovo: PDFManager salva con il proprio e questo darebbe i dati letti prima.
            dataContext = New ModuliPDFDataContext
            cmbModulo.DataSource = (From m In dataContext.ModuliPDF Order By m.Modulo Select m).ToList
            cmbModulo.DisplayMember = "Modulo"
            cmbModulo.ValueMember = "ID"
            If idModulo.HasValue Then
                cmbModulo.SelectedValue = idModulo.Value
            ElseIf cmbModulo.Items.Count > 0 Then
                cmbModulo.SelectedIndex = 0
            End If
            mostraModulo(proponiMappa)
        Finally
            caricamento = False
        End Try
    End Sub

    Private Sub cmbModulo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModulo.SelectedIndexChanged
        If caricamento Then Exit Sub
        ' Le modifiche del modulo lasciato si salvano o si perdono qui.
        chiediSalvataggio()
        mostraModulo(False)
    End Sub

    ''' <summary>
    ''' Elenca i campi AcroForm del modulo scelto (di tutte le pagine) con la colonna che ricevono,
    ''' più quelli mappati che il PDF non ha più, e i codici per stabilimento.
    ''' </summary>
    Private Sub mostraModulo(ByVal proponiMappa As Boolean)
        moduloCorrente = TryCast(cmbModulo.SelectedItem, ModuliPDF)
        ctxModulo = New ModuliPDFDataContext
        tabellaMappa = New DataTable("MappaModuli")
        tabellaMappa.Columns.Add("CampoModulo", GetType(String))
        tabellaMappa.Columns.Add("CampoInterno", GetType(String))
        lblFormato.Text = ""

        If moduloCorrente IsNot Nothing Then
            lblFormato.Text = "Formato: " & moduloCorrente.Formato
            Dim idModulo As Integer = moduloCorrente.ID
            Dim campi As New List(Of String)
            If moduloCorrente.DatiPDF IsNot Nothing Then
                Dim reader As New PdfReader(moduloCorrente.DatiPDF.ToArray)
                For Each nomeCampo As String In reader.AcroFields.Fields.Keys
                    campi.Add(nomeCampo)
                Next
                reader.Close()
            End If
            Dim mappa As List(Of MappaModuli) = (From m In ctxModulo.MappaModuli Where m.ID = idModulo Select m).ToList
            For Each m As MappaModuli In mappa
                If Not campi.Contains(m.CampoModulo) Then campi.Add(m.CampoModulo)
            Next
            campi.Sort()
            For Each nomeCampo As String In campi
                Dim mappato As MappaModuli = mappa.FirstOrDefault(Function(m) m.CampoModulo = nomeCampo)
                tabellaMappa.Rows.Add(nomeCampo, If(mappato Is Nothing OrElse mappato.CampoInterno Is Nothing, "", mappato.CampoInterno))
            Next
            tabellaMappa.AcceptChanges()

            If proponiMappa Then
                For Each riga As DataRow In tabellaMappa.Rows
                    Dim nomeCampo As String = CStr(riga("CampoModulo"))
                    If CStr(riga("CampoInterno")) <> "" OrElse mappa.Any(Function(m) m.CampoModulo = nomeCampo) Then Continue For
                    Dim campoInterno As String = Nothing
                    ctxModulo.getCampoTraduzione("PrintPDF", nomeCampo, Manager.CFGManager.LinguaBase, campoInterno)
                    If Not String.IsNullOrEmpty(campoInterno) Then riga("CampoInterno") = campoInterno
                Next
            End If

            Dim idGestionale As String = idModulo.ToString
            GestionaleModuliBindingSource.DataSource = From g In ctxModulo.GestionaleModuli Where g.IDModulo = idGestionale Order By g.IDStabilimento Select g
        Else
            GestionaleModuliBindingSource.DataSource = New List(Of GestionaleModuli)
        End If
        grdMappa.DataSource = tabellaMappa
        grdGestionale.AllowAddNew = If(moduloCorrente Is Nothing, InheritableBoolean.False, InheritableBoolean.True)
    End Sub

    Private Sub btnCarica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarica.Click
        If dlgApriPDF.ShowDialog(Me) = DialogResult.OK Then
            caricaFile(dlgApriPDF.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Carica il file come modulo (PDFManager.leggiModulo: nome del modulo = nome del file, dati,
    ''' formato della pagina, copia nella cartella dei moduli) e lo mostra. Un file che non si legge
    ''' come PDF viene rifiutato.
    ''' </summary>
    Friend Function caricaFile(ByVal percorso As String) As Boolean
        Dim nomeFile As String = percorso.Substring(percorso.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
        Try
            Dim reader As New PdfReader(percorso)
            reader.Close()
        Catch ex As Exception
            logger.Warn("Il file " & percorso & " non è un PDF.", ex)
            frmMsgBox.MostraMessaggio(String.Format(My.Resources.LocalizedStrings.frmGestioneModuliPDF_001, nomeFile), frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return False
        End Try

        If Not chiediSalvataggio() Then Return False
        Dim nomeModulo As String = Path.GetFileNameWithoutExtension(nomeFile)
        If DirectCast(cmbModulo.DataSource, List(Of ModuliPDF)).Any(Function(m) String.Equals(m.Modulo, nomeModulo, StringComparison.OrdinalIgnoreCase)) AndAlso _
           Not frmMsgBox.MostraMessaggio(String.Format(My.Resources.LocalizedStrings.frmGestioneModuliPDF_004, nomeModulo), frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.No) Then
            Return False
        End If

        Try
            Dim modulo As ModuliPDF = New PDFManager().leggiModulo(percorso, True, Path.Combine(My.Application.Info.DirectoryPath, Manager.CFGManager.pathModuli))
            caricaElencoModuli(modulo.ID, True)
            Return True
        Catch ex As Exception
            logger.Error("Errore nel caricamento del modulo " & percorso, ex)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmGestioneModuliPDF_005 & vbNewLine & ex.Message, frmMsgBox.tipoFinestra.Errore, frmMsgBox.defaultposition.Si)
            Return False
        End Try
    End Function

    Private Function modifichePresenti() As Boolean
        If moduloCorrente Is Nothing Then Return False
        grdMappa.UpdateData()
        grdGestionale.UpdateData()
        Dim modifiche As System.Data.Linq.ChangeSet = ctxModulo.GetChangeSet
        Return tabellaMappa.GetChanges IsNot Nothing OrElse modifiche.Inserts.Count > 0 OrElse modifiche.Updates.Count > 0 OrElse modifiche.Deletes.Count > 0
    End Function

    ''' <summary>
    ''' Con modifiche non salvate chiede se salvarle. False solo se il salvataggio richiesto non
    ''' riesce.
    ''' </summary>
    Private Function chiediSalvataggio() As Boolean
        If modifichePresenti() AndAlso frmMsgBox.MostraMessaggio(String.Format(My.Resources.LocalizedStrings.frmGestioneModuliPDF_002, moduloCorrente.Modulo), frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si) Then
            Return salvaModulo()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Scrive la mappa del modulo mostrato (una riga di MappaModuli per ogni campo con la sua colonna;
    ''' un campo senza colonna non ha riga e in stampa tiene il testo del modulo) e i suoi codici per
    ''' stabilimento, in un solo SubmitChanges.
    ''' </summary>
    Friend Function salvaModulo() As Boolean
        If moduloCorrente Is Nothing Then Return True
        Try
            grdMappa.UpdateData()
            grdGestionale.UpdateData()
            Dim idModulo As Integer = moduloCorrente.ID
            Dim mappa As List(Of MappaModuli) = (From m In ctxModulo.MappaModuli Where m.ID = idModulo Select m).ToList
            For Each riga As DataRow In tabellaMappa.Rows
                Dim campoModulo As String = CStr(riga("CampoModulo"))
                Dim campoInterno As String = If(IsDBNull(riga("CampoInterno")), "", CStr(riga("CampoInterno")))
                Dim mappato As MappaModuli = mappa.FirstOrDefault(Function(m) m.CampoModulo = campoModulo)
                If campoInterno = "" Then
                    If mappato IsNot Nothing Then ctxModulo.MappaModuli.DeleteOnSubmit(mappato)
                ElseIf mappato Is Nothing Then
                    mappato = New MappaModuli
                    mappato.ID = idModulo
                    mappato.CampoModulo = campoModulo
                    mappato.CampoInterno = campoInterno
                    ctxModulo.MappaModuli.InsertOnSubmit(mappato)
                Else
                    mappato.CampoInterno = campoInterno
                End If
            Next
            ctxModulo.SubmitChanges()
            tabellaMappa.AcceptChanges()
            Return True
        Catch ex As Exception
            logger.Error("Errore nel salvataggio del modulo " & moduloCorrente.Modulo, ex)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmGestioneModuliPDF_003 & vbNewLine & ex.Message, frmMsgBox.tipoFinestra.Errore, frmMsgBox.defaultposition.Si)
            Return False
        End Try
    End Function

    Private Sub grdGestionale_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdGestionale.RecordAdded
        Dim codici As GestionaleModuli = DirectCast(GestionaleModuliBindingSource.Current, GestionaleModuli)
        codici.IDModulo = moduloCorrente.ID.ToString
        ctxModulo.GestionaleModuli.InsertOnSubmit(codici)
    End Sub

    Private Sub grdGestionale_DeletingRecord(ByVal sender As Object, ByVal e As RowActionCancelEventArgs) Handles grdGestionale.DeletingRecord
        ctxModulo.GestionaleModuli.DeleteOnSubmit(DirectCast(e.Row.DataRow, GestionaleModuli))
    End Sub

    Private Sub grdGestionale_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdGestionale.RecordUpdated
        grdGestionale.UpdateData()
    End Sub

    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        salvaModulo()
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub frmGestioneModuliPDF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not chiediSalvataggio() Then e.Cancel = True
    End Sub
End Class

' Runs a modal form that either imports production rows from files through a configurable importer
' or builds a new production by hand, then saves or prints them. The importer is created by type
' name on Load, and its LstCampi, GetLstProdRiga, SalvaProduzione and settaNomeCampi drive the
' later steps. Rows live in a List(Of ProdRiga) behind BindingSource1, which GridEXProduzione
' displays. showImport or showNuovaProduzione must set bNuovaProduzione and the button layout
' before the dialog opens. In import mode, rows are read, checked, validated against the article
' registry on confirm, and saved split into checked and unchecked. In new mode, a template row
' seeds each added article, and Stampa saves, processes and prints.
Imports System.IO
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports System.Data
Imports System.Linq
Imports Dotnet.Commons.Reflection

Public Class frmImportazioneProduzione

#Region "Gestione Eventi Importazione"

    ''' <summary>
    ''' The configured TipoImportFileProduzione integer is cast to this enum with default numbering:
    ''' 0 FileSingolo, 1 FileMultiplo, 2 Directory, 3 DatiSqlVelvoro.
    ''' </summary>
    Enum TipoImportFileProduzione

        FileSingolo

        FileMultiplo

        Directory

        DatiSqlVelvoro

    End Enum
    ''' <summary>
    ''' Used here only to resolve ProdRiga column names from their labels through
    ''' getCampoTraduzione.
    ''' </summary>
    Private PDFdataContext As New ModuliPDFDataContext
    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind CaricamentoAvviato and CaricamentoTerminato
    ''' to whatever importer Load assigns.
    ''' </summary>
    Private WithEvents importProduzione As IImportazioneProduzione
#End Region

#Region "Variabili private della gestione importazione"
    Dim importArticoli As IImportazioneArticoli
    ''' <summary>
    ''' One picker dialog per form instance; btnNuovaRiga_Click hands it this form.
    ''' </summary>
    Dim dlgSceltaArticolo As New dlgSceltaArticolo
    ''' <summary>
    ''' Set by showImport (False) or showNuovaProduzione (True); btnConfermaImport_Click does its
    ''' work only when it is False.
    ''' </summary>
    Dim bNuovaProduzione As Boolean
    Dim strCampoLinea As String
    ''' <summary>
    ''' Template row returned by the mandatory-fields dialog; each article added in new-production
    ''' mode starts as a copy of it.
    ''' </summary>
    Private prodModello As ProdRiga
    Public ReadOnly Property RigaModello() As ProdRiga
        Get
            Return prodModello
        End Get
    End Property
#End Region

    Public Sub New()
        InitializeComponent()
        ' Load and the Importa click are wired here rather than with Handles, so they run once per
        ' instance.
        AddHandler Load, AddressOf frmImportazioneProduzione_Load
        AddHandler btnImporta.Click, AddressOf btnImporta_Click_1
    End Sub

    ''' <summary>
    ''' Crea l'importatore dello stabilimento (CFGManager.ProduzioneManager) e prepara la griglia.
    ''' </summary>
    Private Sub frmImportazioneProduzione_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The configured class name is prefixed with the namespace stickerManager and resolved
        ' with Type.GetType, so that class must be reachable by that name from this assembly and
        ' must implement IImportazioneProduzione.
        importProduzione = CType(System.Activator.CreateInstance(System.Type.GetType("stickerManager." & Manager.CFGManager.ProduzioneManager)), IImportazioneProduzione)
        AddHandler importProduzione.segnalazioniPresenti, AddressOf frmMain.segnalazioniPresenti
        ' I campi R di ProdRiga si trovano per nome (TraduzioneCampo): dopo un cambio di configurazione
        ' (My.Settings.ProduzioneConfig di un altro stabilimento) le traduzioni si riscrivono da essa.
        If Not traduzioniAllineate() Then importProduzione.settaNomeCampi()
        ' An empty list is bound from the start so BindingSource1.DataSource can later be cast to
        ' List(Of ProdRiga) by the add and print paths.
        BindingSource1.DataSource = New List(Of ProdRiga)
        GridUtils.caricaNomiColonna(GridEXProduzione, "ProdRiga")
        chkEsportaDati.Checked = Manager.CFGManager.EsportaRiepilogativo
    End Sub

    ''' <summary>
    ''' Vero quando ogni campo della configurazione ha in TraduzioneCampo (ProdRiga, lingua base) la
    ''' colonna che settaNomeCampi gli dà: ChiaveArticolo, poi R001, R002 ... nell'ordine del file.
    ''' </summary>
    Private Function traduzioniAllineate() As Boolean
        ' Reads every ProdRiga translation in the base language once, then checks each configured
        ' field against it in memory.
        Dim db As New stickerDBDataContext
        Dim traduzioni As List(Of TraduzioneCampo) = (From t In db.TraduzioneCampo Where t.Tabella = "ProdRiga" And t.Lingua = Manager.CFGManager.LinguaBase).ToList()
        Dim progressivo As Integer = 0
        ' Example: fields in file order Lotto, Articolo (the key), Qta expect columns R001,
        ' ChiaveArticolo, R002, because the key field does not advance the counter.
        For Each c As ProduzioneCfg.Campo In importProduzione.LstCampi
            Dim colonna As String = "ChiaveArticolo"
            If Not ProduzioneCfg.isChiaveArticolo(c) Then
                progressivo += 1
                colonna = "R" & progressivo.ToString("000")
            End If
            Dim nome As String = c.nome
            ' When one name is translated to several columns, Min takes the alphabetically first;
            ' any mismatch returns False so Load rewrites all translations.
            If (From t In traduzioni Where t.Traduzione = nome Select t.Campo).Min() <> colonna Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Sceglie i file (o la cartella) secondo CFGManager.TipoImportFileProduzione, legge le righe
    ''' con l'importatore e le mostra; con EliminaFileTxtDopoImport i file letti vanno nell'archivio.
    ''' </summary>
    Private Sub btnImporta_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim files() As String = New String() {}
        ' For DatiSqlVelvoro, no case matches, no dialog opens and files stays an empty array
        ' handed to the importer.
        Select Case CType(CInt(Manager.CFGManager.TipoImportFileProduzione), TipoImportFileProduzione)
            Case TipoImportFileProduzione.FileSingolo, TipoImportFileProduzione.FileMultiplo
                ' Multiple selection is allowed only when the configured value is 1
                ' (FileMultiplo).
                ofPRN.Multiselect = (CInt(Manager.CFGManager.TipoImportFileProduzione) = TipoImportFileProduzione.FileMultiplo)
                If ofPRN.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                files = ofPRN.FileNames
            Case TipoImportFileProduzione.Directory
                If odPRN.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                ' Takes only the files directly in the chosen folder, not subfolders.
                files = Directory.GetFiles(odPRN.SelectedPath)
        End Select
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Replacing the DataSource rebinds the grid, so the rows below are the freshly
            ' imported ones.
            BindingSource1.DataSource = importProduzione.GetLstProdRiga(files)
            For Each row As GridEXRow In GridEXProduzione.GetRows()
                ' All imported rows start checked; the confirm step unchecks rows it rejects, and
                ' checked rows are saved as selected.
                row.CheckState = RowCheckState.Checked
            Next
            btnConferma.Enabled = BindingSource1.Count > 0
            ' I file letti vanno nell'archivio solo se le impostazioni lo chiedono (EliminaFileTxtDopoImport).
            If Manager.CFGManager.EliminaFileTxtDopoImport Then SpostaFile(files)
        Catch ex As Exception
            ' A read error shows its message and is logged; files are then not moved, because
            ' SpostaFile comes after the read inside the Try.
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            log4net.LogManager.GetLogger("frmImportazioneProduzione").Error("Errore nella lettura della produzione.", ex)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#Region "Gestione Eventi Importazione"

    Private Sub caricamentoAvviato() Handles importProduzione.CaricamentoAvviato

    End Sub

    Private Sub caricamentoTerminato() Handles importProduzione.CaricamentoTerminato
        frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmImportazioneProduzione_003, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
    End Sub
#End Region

    ''' <summary>
    ''' Left-joins the rows to Articolo on ChiaveArticolo and keeps only rows with no matching
    ''' article; if there are any, their keys are logged as a warning and an exception is thrown.
    ''' </summary>
    Private Function ControllaAnagraficaArticoli(ByRef lstProduzioni As List(Of ProdRiga)) As Boolean

        Dim db As New stickerDBDataContext
        Dim AnagrRighe = (From riga In lstProduzioni Group Join appArt In db.Articolo On riga.ChiaveArticolo Equals appArt.ChiaveArticolo Into joinRigheArticoli = Group
         From elementi In joinRigheArticoli.DefaultIfEmpty() Where elementi Is Nothing And Not riga Is Nothing Select New With {Key .Articolo = riga.ChiaveArticolo}).ToList()

        If AnagrRighe.Count > 0 Then
            'Se ci sono colpe in cui è specificata la chiave articolo le visualizziamo
            Dim sMsg As String = My.Resources.LocalizedStrings.frmImportazioneProduzione_014 & vbCrLf
            For Each ritorno As Object In AnagrRighe
                sMsg = sMsg & ritorno.Articolo & vbCrLf
            Next
            Dim ilog As log4net.ILog = log4net.LogManager.GetLogger("frmImportazione")
            ilog.Warn(sMsg)
            Throw New Exception(My.Resources.LocalizedStrings.frmImportazioneProduzione_015)
        End If


    End Function

    ''' <summary>
    ''' Moves one file into PathFileTxtArchivio, creating the folder if needed and picking a free
    ''' name so no archived file is overwritten.
    ''' </summary>
    Private Sub SpostaFile(ByVal strFile As String)
        Try
            Dim index As Integer = 1
            Dim strFileDest As String = My.Computer.FileSystem.CombinePath(Manager.CFGManager.PathFileTxtArchivio, System.IO.Path.GetFileName(strFile))
            Dim filename As String

            If File.Exists(strFile) Then
                System.IO.Directory.CreateDirectory(Manager.CFGManager.PathFileTxtArchivio)
                ' Each attempt rebuilds the name from the original, so suffixes do not pile up:
                ' prod.txt becomes prod_001.txt, then prod_002.txt, and so on.
                While File.Exists(strFileDest)
                    filename = System.IO.Path.GetFileName(strFile)
                    ' Only a three-character extension is recognised; report.xlsx becomes
                    ' report.xlsx_001 because its dot is not fourth from the end.
                    If filename.Substring(filename.Length - 4, 1) = "." Then
                        filename = filename.Substring(0, filename.Length - 4) & "_" & Format(index, "000") & "." & filename.Substring(filename.Length - 3)
                    Else
                        filename = filename & "_" & Format(index, "000")
                    End If
                    strFileDest = My.Computer.FileSystem.CombinePath(Manager.CFGManager.PathFileTxtArchivio, filename)
                    index = index + 1
                End While
                System.IO.File.Move(strFile, strFileDest)
            End If

        Catch ex As Exception
            ' Errors are caught per file, so the array overload goes on with the next file after
            ' showing the message.
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmImportazioneProduzione_008, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Dim ilog As log4net.ILog = log4net.LogManager.GetLogger("frmImportazioneProduzione")
            ilog.Fatal("Errore nello spostamento del file di produzione.", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Moves the files one by one; a missing file is skipped silently by the single-file overload.
    ''' </summary>
    Private Sub SpostaFile(ByVal strFiles() As String)
        For Each strFile As String In strFiles
            SpostaFile(strFile)
        Next

    End Sub

    Private Sub btnAssociaCampi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Rewrites the field translations from the current configuration, the same step Load runs
        ' when traduzioniAllineate reports a mismatch.
        importProduzione.settaNomeCampi()
        Dim ilog As log4net.ILog = log4net.LogManager.GetLogger("frmImportazione")
        ilog.Debug("Settaggio traduzione campi effettuata.")

    End Sub

    Private Sub frmImportazioneProduzione_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
    End Sub
    ''' <summary>
    ''' Validates the checked rows, unchecks rows that must not be saved, then saves checked and
    ''' unchecked rows separately; in new-production mode, the whole body is skipped.
    ''' </summary>
    Private Sub btnConfermaImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        Dim TraduzioneArticolo = ""


        Try
            Dim erroreAnagrafica As Boolean = False
            If Not bNuovaProduzione Then

                Dim selRows As New List(Of ProdRiga)
                Dim selRowsIndex As New List(Of Integer)
                For Each row As GridEXRow In GridEXProduzione.GetCheckedRows()
                    ' The grid index of each checked row is kept in parallel with selRows, so a
                    ' row can be unchecked later through selRowsIndex(selRows.IndexOf(riga)).
                    selRowsIndex.Add(row.RowIndex)
                    selRows.Add(row.DataRow)
                Next
                Dim colonnaCodiceArticolo As String = Nothing
                Dim colonnaQuantita As String = Nothing

                ' The parent-article and quantity columns are found by their configured labels,
                ' then read from each row by reflection under those property names.
                PDFdataContext.getCampoTraduzione("ProdRiga", Manager.CFGManager.lblArticoloPadreProduzione, Manager.CFGManager.LinguaBase, colonnaCodiceArticolo)

                PDFdataContext.getCampoTraduzione("ProdRiga", Manager.CFGManager.lblQuantitaRiga, Manager.CFGManager.LinguaBase, colonnaQuantita)
                PDFdataContext.getCampoTraduzione("ProdRiga", "Progressivo", Manager.CFGManager.LinguaBase, TraduzioneArticolo)
                Dim listaSegnalazioni As New List(Of String)

                For Each riga As ProdRiga In selRows

                    Dim strArticolo As String = riga.GetType().GetProperty(colonnaCodiceArticolo).GetValue(riga, Nothing)
                    Dim quantita As String = riga.GetType().GetProperty(colonnaQuantita).GetValue(riga, Nothing)

                    ' A row naming a parent article that is not in the registry sets
                    ' erroreAnagrafica, which aborts the whole save after the warnings are shown.
                    If strArticolo IsNot Nothing AndAlso strArticolo.Trim() <> "" Then
                        'Queste righe sono quelle non lavorative, ovvero segnaposto per componenti ecc. (le ignoriamo qui)
                        If ArticoloManager.findArticoloByCodice(strArticolo.Trim()) Is Nothing Then
                            erroreAnagrafica = True
                            listaSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.frmImportazioneProduzione_009, strArticolo, riga.ChiaveArticolo))
                        End If
                    Else
                        ' With no parent article, only keys starting with 9FS or 9FP are checked:
                        ' unknown ones stay checked with a warning, known ones are unchecked and
                        ' not saved as selected.
                        If riga.ChiaveArticolo.Substring(0, 3) = "9FS" Or riga.ChiaveArticolo.Substring(0, 3) = "9FP" Then
                            If ArticoloManager.findArticoloByCodice(riga.ChiaveArticolo) Is Nothing Then
                                listaSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.frmImportazioneProduzione_012, riga.ChiaveArticolo))
                                GridEXProduzione.GetRow(selRowsIndex(selRows.IndexOf(riga))).CheckState = RowCheckState.Checked

                            Else
                                GridEXProduzione.GetRow(selRowsIndex(selRows.IndexOf(riga))).CheckState = RowCheckState.Unchecked

                            End If
                        End If

                    End If
                    'Dobbiamo eliminare anche le righe senza quantita
                    If CType(quantita, Integer) = 0 Then
                        listaSegnalazioni.Add(String.Format( _
                              My.Resources.LocalizedStrings.frmImportazioneProduzione_013, riga.ChiaveArticolo))
                        ' A quantity of zero adds a warning and unchecks the row, whatever the
                        ' article checks decided.
                        GridEXProduzione.GetRow(selRowsIndex(selRows.IndexOf(riga))).CheckState = RowCheckState.Unchecked

                    End If


                Next

                ' Rebuilt from the grid because the loop above may have unchecked rows.
                selRows = New List(Of ProdRiga)
                For Each row As GridEXRow In GridEXProduzione.GetCheckedRows()
                    selRows.Add(row.DataRow)
                Next

                'Gestione delle colpe sull'anagrafica

                If listaSegnalazioni.Count > 0 Then
                    'Aggiungo le segnalazioni
                    frmMain.segnalazioniPresenti(listaSegnalazioni)
                    If erroreAnagrafica Then
                        ' Throwing here lands in the Catch below, so nothing is saved while any
                        ' parent article is missing.
                        Throw New Exception(My.Resources.LocalizedStrings.frmImportazioneProduzione_010)

                    End If
                End If

                Dim unselRows As New List(Of ProdRiga)
                For Each row As GridEXRow In GridEXProduzione.GetUncheckedRows()
                    unselRows.Add(row.DataRow)
                Next

                Cursor.Current = Cursors.WaitCursor

                ' The grid is cleared only when the importer reports success; otherwise the rows
                ' stay for another attempt.
                If importProduzione.SalvaProduzione(selRows, unselRows) Then
                    BindingSource1.Clear()
                    btnConferma.Enabled = False
                End If
                Cursor.Current = Cursors.Default
                Exit Sub
            End If

        Catch ex As Exception
            Dim ilog As log4net.ILog = log4net.LogManager.GetLogger("frmImportazioneProduzione")
            ilog.Error(My.Resources.LocalizedStrings.frmImportazioneProduzione_011 & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmImportazioneProduzione_011 & vbCrLf & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)

        End Try
    End Sub

    ''' <summary>
    ''' Starts an empty editable production, then asks for the mandatory fields that become the
    ''' template row.
    ''' </summary>
    Private Sub btnNuovaProduzione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaProduzione.Click
        BindingSource1.Clear()
        BindingSource1.DataSource = New List(Of ProdRiga)()
        GridEXProduzione.RootTable.AllowEdit = InheritableBoolean.[True]
        btnNuovaRiga.Enabled = True
        btnConferma.Enabled = True
        bntStampa.Enabled = True
        bntCancella.Enabled = True
        prodModello = dlgCampiObbligatoriProduzione.getCampiObbligatori("")

        ' If the mandatory-fields dialog returns Nothing, the buttons enabled above are switched
        ' off again and no row can be added.
        If Not prodModello Is Nothing Then
            prodModello.DataIns = Now
            prodModello.UserIns = My.User.Name
            ' Opens the article picker straight away so the first row is added without another
            ' click.
            btnNuovaRiga_Click(sender, e)

        Else
            btnNuovaRiga.Enabled = False
            btnConferma.Enabled = False
            bntStampa.Enabled = False
            bntCancella.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Adds a picked article, or, if a row with the same ChiaveArticolo already exists, warns and
    ''' replaces that row's quantity with art.qta rather than adding to it.
    ''' </summary>
    Public Sub aggiungiArticoloAProduzione(ByVal art As dlgSceltaArticolo.ArticoloResult)
        Dim campoQuantita As ProduzioneCfg.Campo = importProduzione.LstCampi.Find(AddressOf ProduzioneCfg.isQuantita)

        Dim OldProdRiga As ProdRiga = (From appProduzioni In CType(BindingSource1.DataSource, List(Of ProdRiga)) Where appProduzioni.ChiaveArticolo = art.articolo.ChiaveArticolo Select appProduzioni).FirstOrDefault

        If Not OldProdRiga Is Nothing Then
            frmMsgBox.MostraMessaggio(String.Format(My.Resources.LocalizedStrings.frmImportazioneProduzione_004, art.articolo.ChiaveArticolo), frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ObjectUtils.SetProperty(OldProdRiga, campoQuantita.sKey, art.qta)
        Else
            ' AddNew appends to the bound list, so the copy from the template and the article fill
            ' below change the row shown in the grid.
            Dim nuovaProdRiga As ProdRiga = BindingSource1.AddNew()
            ObjectUtils.CopyProperties(prodModello, nuovaProdRiga)

            ' The article's values are applied after the template copy, so where both set a
            ' property the article's value wins.
            ProduzioneManager.nuovaRigaDaArticolo(art.articolo, nuovaProdRiga)
            If Not campoQuantita Is Nothing Then
                ObjectUtils.SetProperty(nuovaProdRiga, campoQuantita.sKey, art.qta)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same de-duplication by ChiaveArticolo as the overload above, but a new row is a copy of
    ''' appRiga instead of template plus article.
    ''' </summary>
    Public Sub aggiungiArticoloAProduzione(ByRef appRiga As ProdRiga)
        Dim campoQuantita As ProduzioneCfg.Campo = importProduzione.LstCampi.Find(AddressOf ProduzioneCfg.isQuantita)

        Dim strChiaveArticolo As String = ""
        strChiaveArticolo = appRiga.ChiaveArticolo
        Dim OldProdRiga As ProdRiga = (From appProduzioni In CType(BindingSource1.DataSource, List(Of ProdRiga)) Where appProduzioni.ChiaveArticolo = strChiaveArticolo Select appProduzioni).FirstOrDefault

        If Not OldProdRiga Is Nothing Then
            frmMsgBox.MostraMessaggio(String.Format(My.Resources.LocalizedStrings.frmImportazioneProduzione_004, appRiga.ChiaveArticolo), frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' For a duplicate, only the quantity is taken from appRiga; its other values are
            ' dropped.
            ObjectUtils.SetProperty(OldProdRiga, campoQuantita.sKey, ObjectUtils.GetProperty(appRiga, campoQuantita.sKey))
        Else
            Dim nuovaProdRiga As ProdRiga = BindingSource1.AddNew()
            ObjectUtils.CopyProperties(appRiga, nuovaProdRiga)
        End If
    End Sub

    Private Sub btnNuovaRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaRiga.Click

        dlgSceltaArticolo.aggiungiArticolo(Me)
    End Sub

    ''' <summary>
    ''' Sets the import layout and mode, then shows the form modally and disposes it on close, so
    ''' each instance serves one session.
    ''' </summary>
    Public Sub showImport()
        btnNuovaRiga.Visible = False
        btnNuovaProduzione.Visible = False
        btnImporta.Visible = True
        bNuovaProduzione = False
        bntCancella.Visible = False
        Me.Text = "Import produzione"

        Me.ShowDialog()
        Me.Dispose()
    End Sub


    Public Sub showNuovaProduzione()

        btnNuovaRiga.Visible = True
        ' A row needs the template row of btnNuovaProduzione (prodModello), so Nuova riga waits for it.
        btnNuovaRiga.Enabled = False
        btnNuovaProduzione.Visible = True
        btnImporta.Visible = False
        bNuovaProduzione = True
        bntStampa.Visible = True
        btnConferma.Visible = False
        bntCancella.Visible = True
        Me.Text = "Nuova produzione"

        Me.ShowDialog()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Saves every grid row (unchecked rows passed as Nothing), processes the production, then
    ''' prints or scripts and optionally exports a summary.
    ''' </summary>
    Private Sub bntStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntStampa.Click

        If GridEXProduzione.RowCount > 0 Then
            Try
                Cursor.Current = Cursors.WaitCursor
                importProduzione.SalvaProduzione(CType(BindingSource1.DataSource, List(Of ProdRiga)), Nothing)
                Dim dataAttuale As Date = Now
                Dim bStampa As Boolean

                ' The processing class is created by configured type name, like the importer, and
                ' its constructor receives True.
                Dim baseUtil As IBaseUtil = CType(System.Activator.CreateInstance(System.Type.GetType(("stickerManager." + Manager.CFGManager.BaseUtil)), New Object() {True}), IBaseUtil)

                ' The production ID is taken from the grid's current row after the save.
                baseUtil.Elabora(CType(GridEXProduzione.CurrentRow.DataRow, ProdRiga).IDProduzione)
                baseUtil = Nothing
                bStampa = True
                ' With RichiediAvvisi on, the user can skip printing; the save and processing
                ' above have already happened.
                If Manager.CFGManager.RichiediAvvisi Then

                    bStampa = frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmImportazioneProduzione_005, _
                         frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si)

                End If

                If bStampa Then
                    Dim pManager As New PrintManager
                    ' What the print reports (a group left out, a template not found) goes to the warnings window.
                    AddHandler pManager.segnalazioniPresenti, AddressOf frmMain.segnalazioniPresenti
                    ' Only PDF and SCRIPTSQL produce output; any other TipoEsportazione prints
                    ' nothing, and the success message still appears.
                    Select Case Manager.CFGManager.TipoEsportazione
                        Case "PDF"
                            pManager.stampa(0, Nothing)
                        Case "SCRIPTSQL"
                            pManager.scriptSQL(0, Nothing)
                    End Select

                    If chkEsportaDati.Checked Then
                        pManager.EsportaRiepilogativo(CType(GridEXProduzione.CurrentRow.DataRow, ProdRiga).IDProduzione, Nothing, Nothing)
                    End If

                End If
                ' The grid is cleared after a successful save whether or not printing was chosen.
                BindingSource1.Clear()

                If bStampa Then
                    frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmImportazioneProduzione_002, _
                        frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                End If

            Catch ex As Exception
                frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_002, _
                                              frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                Dim ilog As log4net.ILog = log4net.LogManager.GetLogger("frmStampaProduzione")
                ilog.Fatal("Errore nel processo di generazione stampa.", ex)

            Finally
                Cursor.Current = Cursors.Default

            End Try
        Else
            ' With an empty grid, nothing is saved and a message is shown instead.
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmImportazioneProduzione_001, _
                                                 frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End If

    End Sub

    Private Sub cmdCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntCancella.Click
        If Not GridEXProduzione.CurrentRow Is Nothing Then
            ' Only data records are deleted; group headers and other row types are ignored.
            If GridEXProduzione.CurrentRow.RowType = RowType.Record Then
                GridEXProduzione.CurrentRow.Delete()
            End If


        End If

    End Sub

    Private Sub uiComandiContainer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiComandiContainer.Click

    End Sub

End Class

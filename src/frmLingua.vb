''' <summary>
''' Lets the user choose the application's language from the languages flagged as available in the
''' LingueDisponibili table, applies it, and can export the full list of .NET cultures to a text
''' file. Load fills the combo box, and salvaLingua reads the combo's selected key to set the UI
''' culture and the stored base language. scriviLingueDisponibili builds one row per culture,
''' writing keys in the same "LCID_Name" format.
''' </summary>
Public Class frmLingua

    Dim tbl As New Hashtable
    Dim ctx As stickerDBDataContext

    Private Sub frmArticoli_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        frmMain.StileApplicazione.AddControl(Me, True)
        ' Shows the current thread's UI culture, so the user sees which language is active before
        ' choosing.
        txtLinguaCorrente.Text = System.Threading.Thread.CurrentThread.CurrentUICulture.DisplayName
        caricaLingue()
    End Sub

    Private Sub caricaLingue()
        Dim ctx As New stickerDBDataContext

        ctx = New stickerDBDataContext
        ' Only rows with Disponibile True are offered. Each becomes a code/description pair whose
        ' Codice is the stored "LCID_Name" key that salvaLingua splits.
        cmbLingue.DataSource = From lng In ctx.LingueDisponibili Where lng.Disponibile = True Select New CodiceDescrizione(Of String, String)(lng.Lingua, lng.NomeLingua)
        cmbLingue.ValueMember = "Codice"
        cmbLingue.DisplayMember = "Descrizione"
        ' With no rows, no item is selected.
        If cmbLingue.Items.Count > 0 Then cmbLingue.SelectedIndex = 0
        cmbLingue.Enabled = True
    End Sub


    ''' <summary>
    ''' Writes one row per known culture, each inactive and unavailable, with Priorita counting up
    ''' from 0 in enumeration order, in a single SubmitChanges call; a failure is shown in a message
    ''' box instead of being thrown.
    ''' </summary>
    Private Sub scriviLingueDisponibili()
        Dim ctx_local As New stickerDBDataContext
        Dim priorita As Int16
        Dim listaLingueDisponibili As New List(Of LingueDisponibili)

        priorita = 0
        For Each ln As Globalization.CultureInfo In System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            ' Also lists each culture in the combo as "DisplayName - Name - LCID".
            cmbLingue.Items.Add(ln.DisplayName & " - " & ln.Name & " - " & ln.LCID)
            Dim linguaDB As New LingueDisponibili
            With linguaDB
                .Attiva = False
                .Disponibile = False
                .Lingua = ln.LCID & "_" & ln.Name
                .NomeLingua = ln.DisplayName
                .Note = ""
                .Priorita = priorita
            End With
            listaLingueDisponibili.Add(linguaDB)
            priorita += 1
        Next
        Try
            ctx_local.LingueDisponibili.InsertAllOnSubmit(listaLingueDisponibili)
            ctx_local.SubmitChanges()
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Sub

    Private Sub btnSalva_Click(sender As System.Object, e As System.EventArgs) Handles btnSalva.Click
        ' Only this thread's UI culture was changed, so a restart is needed for the whole
        ' application to start again under the new language: the main window restarts it once this
        ' dialog has closed with OK.
        If salvaLingua() Then Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>Asks, then makes the chosen language the active one; True when it was switched.</summary>
    Friend Function salvaLingua() As Boolean
        ' Nothing changes unless the user confirms; the prompt appends the chosen language name.
        If frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmLingua_001 & cmbLingue.Text & "?", frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si) Then
            ' The LCID is the text before the first underscore, so the key "1033_en-US" gives
            ' 1033. The same number is then passed to LocalizationManager so the base language is
            ' stored as well.
            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(CInt(Split(CStr(cmbLingue.SelectedValue), "_")(0)))
            LocalizationManager.cambiaLinguaBase(CInt(Split(CStr(cmbLingue.SelectedValue), "_")(0)))
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmLingua_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return True
        End If
        Return False
    End Function

    Private Sub cmdEsporta_Click(sender As System.Object, e As System.EventArgs) Handles cmdEsporta.Click
        Dim lista As New List(Of String)
        ' Lists every culture .NET knows, not just those in the database.
        For Each ln As Globalization.CultureInfo In System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            lista.Add(ln.LCID & "_" & ln.Name & vbTab & ln.DisplayName)
        Next
        ' Each line is "LCID_Name<tab>DisplayName", the same key format stored in
        ' LingueDisponibili. The file goes to the user's documents folder.
        IO.File.WriteAllLines(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Lingua_" & LocalizationManager.leggiChiaveLinguaBase() & ".txt"), lista.ToArray)
    End Sub

    Private Sub btnEsci_Click(sender As System.Object, e As System.EventArgs) Handles btnEsci.Click
        ' Closing this way leaves DialogResult as Cancel, so the caller's OK path is not taken.
        Me.Close()
    End Sub
End Class

' Collects a production row's required header fields through a modal dialog. The shared entry
' point binds one new ProdRiga to the grid and shows the dialog. On load, the fields list is read
' from the XML file named in settings, and only the header-field columns are left visible. Saving
' checks each of those fields on the row and closes with OK only when none is Nothing.
Imports Dotnet.Commons.Reflection

Public Class dlgCampiObbligatoriProduzione

    Private campiTestata As List(Of ProduzioneCfg.Campo)
    Private result As ProdRiga

    Private Sub OK_Button_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles btnSalva.Click

        ' The grid's current row is the single ProdRiga bound by getCampiObbligatori, so edits
        ' land on the object returned.
        result = GridEXProduzione.CurrentRow.DataRow

        ' verifico che i campi siano tutti compilati
        For Each c As ProduzioneCfg.Campo In campiTestata
            ' Each field is read by reflection through its configured key. The first empty one
            ' shows the message and keeps the dialog open.
            If ObjectUtils.GetProperty(result, c.sKey) Is Nothing Then
                frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.dlgCampiObbligatoriProduzione_001, _
                    frmMsgBox.tipoFinestra.Ok, _
                    frmMsgBox.defaultposition.Si)
                Return
            End If
        Next

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        result = Nothing
        Me.Close()
    End Sub

    Private Sub dlgCampiObbligatoriProduzione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        frmMain.StileApplicazione.AddControl(Me, True)
        GridUtils.caricaNomiColonna(GridEXProduzione, "prodRiga")

        'carico le impostazioni del file xml
        Dim prodConfig As New ProduzioneCfg
        Dim campiConfiguratore As List(Of ProduzioneCfg.Campo) = prodConfig.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

        'return header fields
        campiTestata = campiConfiguratore.FindAll(AddressOf ProduzioneCfg.isCampoTestata)

        ' Hide every column first, so only the configured header fields are shown.
        For Each c As Janus.Windows.GridEX.GridEXColumn In GridEXProduzione.RootTable.Columns
            c.Visible = False
        Next

        For Each c As ProduzioneCfg.Campo In campiTestata
            GridEXProduzione.RootTable.Columns(c.sKey).Visible = True
        Next
    End Sub

    Public Shared Function getCampiObbligatori(ByVal codice As String) As ProdRiga
        Dim d As New dlgCampiObbligatoriProduzione()
        d.BindingProduzione.DataSource = New ProdRiga
        Dim result As ProdRiga = Nothing
        ' The row is taken only on OK. Cancel or closing returns Nothing.
        If d.ShowDialog() = System.Windows.Forms.DialogResult.OK Then result = d.result
        d.Dispose()
        Return result
    End Function
End Class

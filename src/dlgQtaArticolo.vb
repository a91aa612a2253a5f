''' <summary>
''' Modal dialog that runs in one of two modes, picked by the constructor. In quantity mode it shows
''' only the numeric box, and the caller reads the entered value through getQta after the dialog
''' closes. In row mode it shows a grid bound to the single ProdRiga passed in, after writing the
''' article code into it, and GetNuovaRiga returns that row. The grid's columns are captioned from
''' translations or hidden. The OK button, or Enter in the box, sets DialogResult OK and stores the
''' quantity only when the box is visible.
''' </summary>
Public Class dlgQtaArticolo

    Private appNuovaRiga As ProdRiga
    Private result As Integer
    Private codiceArticolo As String


    Public ReadOnly Property GetNuovaRiga() As ProdRiga

        Get
            Return appNuovaRiga
        End Get
    End Property
   


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        If txtQta.Visible Then
            ' In row mode result is never set here, so getQta returns 0 there.
            result = txtQta.Value
        End If

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' Resetting to 0 means getQta reports 0 for any cancelled dialog.
        result = 0
        Me.Close()
    End Sub

    Public Function getQta() As Integer
        Return result
    End Function

    Private Sub dlgQtaArticolo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtQta.Focus()
    End Sub

    Private Sub dlgQtaArticolo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.LocalizedStrings.dlgQtaArticolo_001 & codiceArticolo
        frmMain.StileApplicazione.AddControl(Me, True)
        txtQta.Focus()
    End Sub

    Private Sub txtQta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQta.KeyPress
        ' Chr(13) is the Enter key, which submits like the OK button.
        If e.KeyChar = Chr(13) Then
            OK_Button_Click(Nothing, Nothing)
        End If

    End Sub
    Public Sub New(ByVal codiceArticolo As String)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        Me.codiceArticolo = codiceArticolo
        txtQta.Visible = True
        grdRiga.Visible = False
        Me.Height = 150
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    Public Sub New(ByVal codiceArticolo As String, ByRef appProdRiga As ProdRiga)

        ' The grid binds to a list, so the single row is wrapped in a one-element list.
        Dim appArticoloTmp As New List(Of ProdRiga)()
        appProdRiga.ChiaveArticolo = codiceArticolo
        appNuovaRiga = appProdRiga
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        Me.codiceArticolo = codiceArticolo
        txtQta.Visible = False
        grdRiga.Visible = True

        appArticoloTmp.Add(appNuovaRiga)

        grdRiga.DataSource = appArticoloTmp
        ImpostaGriglia()
        Me.Height = 450


        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    Private Sub ImpostaGriglia()

        Dim dySource As stickerDBDataContext = New stickerDBDataContext
        ' Loads the base-language translations for the ProdRiga table, ordered by field name.
        Dim dcTrad As IOrderedQueryable(Of TraduzioneCampo) = From Traduzione In dySource.TraduzioneCampo Where Traduzione.Tabella = "ProdRiga" And Traduzione.Lingua = leggiChiaveLinguaBase() Order By Traduzione.Campo

        For Each colonna As Janus.Windows.GridEX.GridEXColumn In grdRiga.RootTable.Columns
            Dim appCaptionField As String = (From elemento In dcTrad Where elemento.Campo = colonna.DataMember Select elemento.Traduzione).FirstOrDefault()
            ' A column whose DataMember has no translation is hidden, so only translated fields
            ' appear.
            If appCaptionField Is Nothing Then
                colonna.Visible = False
            Else
                colonna.Caption = appCaptionField
            End If
        Next
    End Sub
End Class

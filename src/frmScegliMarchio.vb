''' <summary>
''' Scelta di uno (singolo) o più valori da una lista di simboli/valori, mostrati nel font indicato.
''' Usata da TorlanoArticoloImpl.editCampo per i campi il cui CategoriaCampo.TipoCampo è una delle costanti TIPO_COLONNA_*.
''' </summary>
Public Class frmScegliMarchio

    ' Codici salvati in CategoriaCampo.TipoCampo (NVarChar(10)).
    Public Const TIPO_COLONNA_IMG As String = "IMG"
    Public Const TIPO_COLONNA_MARCHIO_SINGOLOVALORE As String = "MARCHIO_S"
    Public Const TIPO_COLONNA_MARCHIO_MULTIVALORE As String = "MARCHIO_M"
    Public Const TIPO_COLONNA_LISTA_MULTIVALORE As String = "LISTA_M"
    Public Const TIPO_COLONNA_LISTA_SINGOLOVALORE As String = "LISTA_S"

    ' Values of more than one character are stored ';'-separated (as TorlanoBaseUtil reads A055);
    ' single-character symbols are stored side by side (as TorlanoBaseUtil reads the brands in A011).
    Private Const SEPARATORE_LISTA As String = ";"

    Private mValoriOriginali As String
    Private mSeparatore As String
    Private mSingolo As Boolean

    Public Sub New(ByVal valori As String, ByVal font As String, ByVal lista() As String, ByVal singolo As Boolean)
        InitializeComponent()

        mValoriOriginali = valori
        mSingolo = singolo
        If lista Is Nothing Then lista = New String() {}
        mSeparatore = If(lista.All(Function(v) v.Length = 1), "", SEPARATORE_LISTA)

        Dim carattere As System.Drawing.Font = CaricaFont(font, 18)
        lblSelezione.Font = carattere

        Dim scelti As List(Of String) = ValoriScelti(valori)
        Dim trovato As Boolean = False
        For Each valore As String In lista
            Dim chk As New CheckBox
            chk.Appearance = Appearance.Button
            chk.AutoSize = True
            chk.MinimumSize = New Size(44, 44)
            chk.TextAlign = ContentAlignment.MiddleCenter
            chk.UseMnemonic = False
            chk.Font = carattere
            chk.Text = valore
            ' Single choice: only the first listed value found in valori starts checked.
            chk.Checked = scelti.Contains(valore) AndAlso Not (mSingolo AndAlso trovato)
            If chk.Checked Then trovato = True
            Colora(chk)
            AddHandler chk.CheckedChanged, AddressOf Valore_CheckedChanged
            flpValori.Controls.Add(chk)
        Next
        lblSelezione.Text = Composta()
    End Sub

    ''' <summary>
    ''' The choice as the field stores it after OK; after Annulla (or closing) the original value.
    ''' </summary>
    Public Function GetSelezione() As String
        If Me.DialogResult = DialogResult.OK Then
            Return Composta()
        End If
        Return mValoriOriginali
    End Function

    Private Function ValoriScelti(ByVal valori As String) As List(Of String)
        If String.IsNullOrEmpty(valori) Then Return New List(Of String)
        If mSeparatore = "" Then
            Return valori.Select(Function(c) CStr(c)).ToList()
        End If
        Return valori.Split(SEPARATORE_LISTA.ToCharArray()).Select(Function(v) v.Trim()).ToList()
    End Function

    Private Function Composta() As String
        Return String.Join(mSeparatore, flpValori.Controls.OfType(Of CheckBox)().Where(Function(c) c.Checked).Select(Function(c) c.Text))
    End Function

    ''' <summary>The requested font, or the form's font family when that font is not installed.</summary>
    Private Function CaricaFont(ByVal nome As String, ByVal dimensione As Single) As System.Drawing.Font
        Dim f As New System.Drawing.Font(If(nome, ""), dimensione)
        If String.Compare(f.Name, nome, True) <> 0 Then
            f.Dispose()
            f = New System.Drawing.Font(Me.Font.FontFamily, dimensione)
        End If
        Return f
    End Function

    Private Sub Valore_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim chk As CheckBox = CType(sender, CheckBox)
        If mSingolo AndAlso chk.Checked Then
            For Each altro As CheckBox In flpValori.Controls.OfType(Of CheckBox)()
                If altro IsNot chk Then altro.Checked = False
            Next
        End If
        Colora(chk)
        lblSelezione.Text = Composta()
    End Sub

    Private Sub Colora(ByVal chk As CheckBox)
        chk.BackColor = If(chk.Checked, Color.LightSkyBlue, SystemColors.Control)
    End Sub

End Class

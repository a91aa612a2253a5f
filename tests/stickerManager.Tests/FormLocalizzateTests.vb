Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The resources: each form whose designer reads its .resx (ComponentResourceManager) builds its
''' controls and gets its caption, and every LocalizedStrings key has a text.
''' </summary>
<Collection("db")>
Public Class FormLocalizzateTests

    <Fact>
    Public Sub FormeETestiLocalizzati()
        ' Each form is built from a factory inside its own Using, so it is disposed before the
        ' next one is created. Constructors that need arguments get fixed values.
        Dim forme As New List(Of Func(Of Form)) From {
            Function() New frmMain, Function() New frmImpostazioni, Function() New frmLingua, Function() New frmGestioneLingua,
            Function() New frmGestioneKit, Function() New frmImportazioneProduzione, Function() New frmStampaProduzione,
            Function() New frmDatiArticoloNuovo, Function() New dlgCampiObbligatoriProduzione, Function() New dlgGestioneLinee(Nothing),
            Function() New dlgQtaArticolo("ART1"), Function() New dlgSceltaArticolo, Function() New dlgSegnalazioni}
        Using risposta As New RispostaMessaggio("OK")
            For Each crea In forme
                Using f As Form = crea()
                    ' The form's type name is the failure message, so a failing assert names the
                    ' form.
                    Assert.False(String.IsNullOrWhiteSpace(f.Text), f.GetType().Name)
                    Assert.NotEmpty(f.Controls.Cast(Of Control)())
                End Using
            Next
            ' No form showed a message while it was being built.
            Assert.Empty(risposta.Testi)
        End Using

        Dim tipo As Type = GetType(stickerManager.My.Resources.LocalizedStrings)
        ' NonPublic is included so that Friend properties are found as well as public ones.
        Dim chiavi = tipo.GetProperties(BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).Where(Function(p) p.PropertyType Is GetType(String)).ToList()
        ' Requiring more than 100 keys stops the empty check below from passing when reflection
        ' finds nothing.
        Assert.True(chiavi.Count > 100)
        ' GetValue(Nothing) reads a static property. The list collects the names of keys whose
        ' text is null or blank.
        Dim vuote = chiavi.Where(Function(p) String.IsNullOrWhiteSpace(CStr(p.GetValue(Nothing)))).Select(Function(p) p.Name).ToList()
        Assert.Empty(vuote)
    End Sub
End Class

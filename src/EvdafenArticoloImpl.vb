' Builds a new article for a production row by cloning the latest stored article from the same key
' group, then setting its own key, state and insert details. The insert is queued on a new data
' context and is submitted only when the caller asks for it. Field edits pass values through
' unchanged, and property values are read by name through reflection.
Imports System.Reflection
Imports Dotnet.Commons.Reflection
Public Class EvdafenArticoloImpl
    Implements IArticolo
    Public Function execute(ByVal rigaProd As ProdRiga, ByVal commitChanges As Boolean) As Articolo Implements IArticolo.execute
        Dim artPrecedente As Articolo
        Dim dbApp As stickerDBDataContext
        Dim strRaggrupamento As String
        Dim articoloApp As New Articolo
        Dim listCampiRaggrupati As New List(Of String)
        dbApp = New stickerDBDataContext
        Dim StringaNessuno As String = ""

        strRaggrupamento = rigaProd.R008
        If strRaggrupamento Is Nothing Then strRaggrupamento = ""

        ' The group prefix is the row key minus its last two characters: for key AB1234, lenRaggr
        ' is 4, so stored keys starting with AB12 match.
        Dim lenArticolo = rigaProd.ChiaveArticolo, lenRaggr = Len(rigaProd.ChiaveArticolo) - 2
        Try
            Dim rnd = New System.Random
            'precedente articolo appartenete alla stessa linea/produzione della id articolo inserita
            artPrecedente = (From artApp In dbApp.Articolo _
                Where artApp.ChiaveArticolo.Substring(0, lenRaggr) = lenArticolo.Substring(0, lenRaggr) _
                Order By artApp.ChiaveArticolo _
                Descending Select artApp).FirstOrDefault
            ' Descending order makes FirstOrDefault return the highest matching key; with no match
            ' the new article starts from default values.
            If Not artPrecedente Is Nothing Then
                ' Every property of the previous article is copied first, so the assignments below
                ' override its key, state and insert data.
                ObjectUtils.CopyProperties(artPrecedente, articoloApp)
                articoloApp.StatoArticolo = 2
            Else
                articoloApp.StatoArticolo = 2
            End If
            'Criterio Importazione chiave articolo!
            articoloApp.ChiaveArticolo = lenArticolo

            articoloApp.Stato = "NEW"
            articoloApp.UserIns = My.User.Name
            articoloApp.DataIns = Now
            dbApp.Articolo.InsertOnSubmit(articoloApp)
            ' When commitChanges is False the article stays pending on dbApp, which is not
            ' returned, so this method does not write it.
            If commitChanges = True Then
                dbApp.SubmitChanges()
            End If
            Return articoloApp
        Catch ex As Exception
            ' On any failure the user sees a message, the error is logged as fatal and Nothing is
            ' returned instead of an article.
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroArticoloMancaImpl_001 & vbCrLf & "---> " & StringaNessuno, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Dim log = log4net.LogManager.GetLogger("DranetroArticolo")
            log.Fatal("Errore nelle gestione della creazione degli articoli." & vbCrLf & "Campo: " & StringaNessuno, ex)
            Return Nothing
        End Try
    End Function

    Public Function editCampo(ByVal TipoEditing As String, ByVal ValoriOriginali As String, ByVal strOpzionale() As String) As String Implements IArticolo.editCampo
        ' Both overloads return the original value untouched and ignore the other arguments.
        Return ValoriOriginali
    End Function

    Public Function editCampo(ByVal TipoEditing As String, ByVal ValoriOriginali As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function

    Public Overloads Function GetValoreProprietaArticolo(ByRef appArticolo As Articolo, ByVal strProprieta As String) As String Implements IArticolo.GetValoreProprietaArticolo
        Dim t As Type
        Dim p As PropertyInfo
        t = appArticolo.GetType
        p = t.GetProperty(strProprieta)
        ' A property whose value is Nothing yields an empty string; any other value is converted
        ' with CStr.
        If Not p.GetValue(appArticolo, Nothing) Is Nothing Then
            Return CStr(p.GetValue(appArticolo, Nothing))
        End If
        Return ""
    End Function

End Class

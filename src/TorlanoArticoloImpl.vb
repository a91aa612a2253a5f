Imports Dotnet.Commons.Reflection
Imports log4net

''' <summary>
''' Implementazione della creazione dell'articolo per il cliente.
''' In particolare è richiesto che l'articolo sia creato analogo al padre se fornito altrimenti anche tutti i campi devono essere creati analoghi.
''' </summary>
''' <remarks>04/09/2013</remarks>
Public Class TorlanoArticoloImpl
    Implements IArticolo


#Region "Gestione inserimento prodotto_articolo"

    ''' <summary>
    ''' Implementazione dell'inserimento articoli per il cliente corrente.
    ''' <note>04/09/2013</note>
    ''' </summary>
    ''' <param name="rigaProd"></param>
    ''' <param name="commitChanges">Se TRUE esegue il commit delle modifiche altrimenti effettua il commit all'esterno, passando magari ad altre entità.</param>
    ''' <returns></returns>
    ''' <remarks>04/09/2013</remarks>
    Public Function execute(ByVal rigaProd As ProdRiga, ByVal commitChanges As Boolean) As Articolo Implements IArticolo.execute

        Dim testoErrore As String = ""
        Dim articoloApp As Articolo
        Dim DBApp As New stickerDBDataContext
        Dim artPadre As Articolo


        Dim newArt As New Articolo
        Dim listaCodici As New List(Of String)

        'CODICE PARENT
        Dim codArticoloPadre As String = rigaProd.R008
        If (codArticoloPadre Is Nothing) Then codArticoloPadre = ""

        'CODICE ARTICOLO
        Dim codArt As String = rigaProd.ChiaveArticolo

        'LUNGHEZZA DEL CODICE ARTICOLO
        Dim lunghezzaCodiceArticolo As Integer = Len(rigaProd.ChiaveArticolo) - 2

        ' Only a key of exactly 8 characters is cut to its first 6 to form the family prefix. For
        ' example, "12345678" gives "123456", while a 7-character key is used whole.
        If (lunghezzaCodiceArticolo <> 6) Then lunghezzaCodiceArticolo = Len(rigaProd.ChiaveArticolo)

        Try

            Dim random As New Random()

            ' With no parent code, the source is the article with the highest key sharing the
            ' prefix. If none exists, the new article keeps only default values.
            If (codArticoloPadre.Trim() = "") Then
                'TROVO L'ULTIMA ISTANZA DELLO STESSO PADRE NEL GESTIONALE ARTICOLI PER CAPIRE QUANTI ARTICOLI SONO STATI CREATI
                artPadre = (From artApp In DBApp.Articolo Where (artApp.ChiaveArticolo.Substring(0, lunghezzaCodiceArticolo) = codArt.Substring(0, lunghezzaCodiceArticolo)) Order By (artApp.ChiaveArticolo) Descending Select artApp).FirstOrDefault
            Else
                artPadre = ArticoloManager.findArticoloByCodice(codArticoloPadre.Trim())

                ' A parent code that is given but not found is an error. It ends in the catch
                ' below, not in an article built from defaults.
                If (artPadre Is Nothing) Then
                    'se non ho trovato il padre
                    Throw New Exception("Errore in importazione produzione, l'articolo padre di riferimento non esiste.")
                End If
            End If

            If (artPadre IsNot Nothing) Then
                ' Copies every property from the source article. Key, parent, flags and audit
                ' fields must therefore be set after this call, or the source's values would
                ' remain.
                ObjectUtils.CopyProperties(artPadre, newArt)

                'C'è un codice padre, vuol dire che che dobbiamo associarlo al padre selezionato.
                If (codArticoloPadre.Trim() <> "") Then
                    'editing del campo marchio c da inserire
                    newArt.A048 = codArticoloPadre.Trim()
                    newArt.ArticoloPadre = codArticoloPadre.Trim()
                    newArt.Speciale = True
                Else
                    newArt.Speciale = False
                    newArt.A048 = ""
                    newArt.ArticoloPadre = ""
                End If

                ' The same status is set whether or not a source article was found.
                newArt.StatoArticolo = 2

            Else
                newArt.StatoArticolo = 2
            End If

            ' The new key replaces the one copied from the source article.
            newArt.ChiaveArticolo = codArt

            newArt.Stato = "NEW"

            newArt.UserIns = My.User.Name
            newArt.DataIns = Now

            DBApp.Articolo.InsertOnSubmit(newArt)
            ' With commitChanges False, the insert stays pending in this method's data context.
            If commitChanges Then DBApp.SubmitChanges()

            Return newArt

        Catch ex As Exception

            ' Every exception, including a missing parent, is shown to the user and logged as
            ' Fatal. The method then returns Nothing, so callers must check for it.
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroArticoloMancaImpl_001 & vbCrLf & "---> " & testoErrore, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            LogManager.GetLogger("DranetroArticolo").Fatal("Errore nelle gestione della creazione degli articoli." & vbCrLf & "Campo: " & testoErrore, ex)

            Return Nothing
        End Try

    End Function

    Public Function GetValoreProprietaArticolo(ByRef appArticolo As Articolo, strProprieta As String) As String Implements IArticolo.GetValoreProprietaArticolo

        Dim currentTabella As Articolo

        currentTabella = appArticolo

        Dim appInfo As System.Reflection.PropertyInfo = currentTabella.GetType().GetProperty(strProprieta)

        ' A Nothing property value is returned as an empty string.
        If (appInfo.GetValue(appArticolo, Nothing) IsNot Nothing) Then
            Return appInfo.GetValue(appArticolo, Nothing)
        Else
            Return ""
        End If

    End Function

#End Region

#Region "Editing campi specifici del cliente"

    ''' <summary>
    ''' EDITING DEL CAMPO
    ''' </summary>
    ''' <param name="TipoEditing"></param>
    ''' <param name="ValoriOriginali"></param>
    ''' <returns></returns>
    ''' <remarks>02/12/2010</remarks>
    Public Function editCampo(TipoEditing As String, ValoriOriginali As String, ByVal strOpzionale() As String) As String Implements IArticolo.editCampo

        Return editCampoDaForm(TipoEditing, ValoriOriginali, strOpzionale)

    End Function

    Public Function editCampo(TipoEditing As String, ValoriOriginali As String) As String Implements IArticolo.editCampo

        Dim I As Integer
        Dim appStr As String
        Dim appSimboli As String
        ' Separator used to turn each configured character into one list entry. For example, "ABC"
        ' becomes "A#B#C#", then "A#B#C", then {"A","B","C"}.
        Dim strAppCervelloto As String = "#"


        ''''''''''''''''''''' CARATTERI '''''''''''''''''''''
        appSimboli = ""
        appStr = Manager.CFGManager.CaratteriPerSimboli
        For I = 0 To appStr.Length - 1
            appSimboli = appSimboli & appStr.Substring(I, 1) & strAppCervelloto
        Next
        ' Drops the trailing separator so Split yields no empty last entry. An empty
        ' CaratteriPerSimboli makes this Substring call throw.
        appSimboli = appSimboli.Substring(0, appSimboli.Length - 1)

        Dim strOpzionale As String() = Split(appSimboli, strAppCervelloto)

        Return editCampoDaForm(TipoEditing, ValoriOriginali, strOpzionale)

    End Function

    ''' <summary>
    ''' Gestione editing del campo da form
    ''' </summary>
    ''' <param name="TipoEditing"></param>
    ''' <param name="ValoriOriginali"></param>
    ''' <returns></returns>
    ''' <remarks>Nella definizione porre attenzione alla costante TIPO_COLONNA_MARCHIO_MULTIVALORE per poter generare correttamente la lista!</remarks>
    Private Function editCampoDaForm(TipoEditing As String, ValoriOriginali As String, ByVal strValoriLista() As String) As String

        Select Case TipoEditing
            ' Image columns open no dialog and return an empty string.
            Case frmScegliMarchio.TIPO_COLONNA_IMG
                'Questo è da gestire lateralmente
                Return ""
            Case frmScegliMarchio.TIPO_COLONNA_MARCHIO_SINGOLOVALORE

                ' Symbol types pass "SimboliTorlano" where list types pass "Microsoft Sans
                ' Serif". The last argument is True for single-value types and False for
                ' multi-value types.
                Using f As New frmScegliMarchio(ValoriOriginali, "SimboliTorlano", strValoriLista, True)
                    f.ShowDialog()
                    Return f.GetSelezione()
                End Using

            Case frmScegliMarchio.TIPO_COLONNA_MARCHIO_MULTIVALORE

                Using f As New frmScegliMarchio(ValoriOriginali, "SimboliTorlano", strValoriLista, False)
                    f.ShowDialog()
                    Return f.GetSelezione()
                End Using

            Case frmScegliMarchio.TIPO_COLONNA_LISTA_MULTIVALORE

                Using f As New frmScegliMarchio(ValoriOriginali, "Microsoft Sans Serif", strValoriLista, False)
                    f.ShowDialog()
                    Return f.GetSelezione()
                End Using

            Case frmScegliMarchio.TIPO_COLONNA_LISTA_SINGOLOVALORE

                Using f As New frmScegliMarchio(ValoriOriginali, "Microsoft Sans Serif", strValoriLista, True)
                    f.ShowDialog()
                    Return f.GetSelezione()
                End Using

            Case Else
                ' An unknown editing type throws instead of returning a value.
                Throw New Exception("ERRORE: Tipo campo '" & TipoEditing & "' non riconosciuto!")

        End Select

    End Function

#End Region

End Class

''' <summary>
''' Creates the article record for an imported production row by cloning an existing parent article
''' and flagging the copy for checking. execute finds the parent by the row's explicit R008 code.
''' When R008 is blank, it instead takes the highest-keyed article sharing the key's first eight
''' characters. It then adjusts parent-related fields, stamps key, state and user, and queues the
''' insert. The editCampo overloads pass values through unchanged, and GetValoreProprietaArticolo
''' reads an Articolo property by name through reflection.
''' </summary>
Public Class VelvoroArticoloImpl
    Implements IArticolo


    Public Function execute(rigaProd As ProdRiga, commitChanges As Boolean) As Articolo Implements IArticolo.execute
        ' A fresh context per call, so with commitChanges False the queued insert lives only in
        ' this context.
        Dim dataContext As New stickerDBDataContext
        Dim artApp As Articolo
        Dim strArticoloPadre As String
        Dim articoloPadreInAnagrafica As Articolo
        Dim chiavepadre As String
        Dim listCampi As New List(Of String)
        Dim campoCorrente As String = ""

        Try
            Dim chiavepadreSplit As Integer

            artApp = New Articolo
            listCampi = New List(Of String)
            strArticoloPadre = rigaProd.R008
            If strArticoloPadre Is Nothing Then
                strArticoloPadre = ""
            End If
            chiavepadre = rigaProd.ChiaveArticolo
            ' The prefix length is 8, or the whole key when shorter, so key "AB123" compares 5
            ' characters.
            chiavepadreSplit = 8
            If rigaProd.ChiaveArticolo.Length < chiavepadreSplit Then
                chiavepadreSplit = rigaProd.ChiaveArticolo.Length
            End If

            Dim rand As New Random()
            If strArticoloPadre.Trim = "" Then
                ' Descending order plus FirstOrDefault picks the largest matching key. No match
                ' leaves the parent Nothing, and the article is still created.
                articoloPadreInAnagrafica = dataContext.Articolo.Where(Function(artApp2 As Articolo) (artApp2.ChiaveArticolo.Substring(0, chiavepadreSplit) = chiavepadre.Substring(0, chiavepadreSplit))).OrderByDescending(Function(artApp2) artApp2.ChiaveArticolo).Select(Function(artApp2) artApp2).FirstOrDefault
            Else
                articoloPadreInAnagrafica = ArticoloManager.findArticoloByCodice(strArticoloPadre.Trim)
                If articoloPadreInAnagrafica Is Nothing Then
                    ' The Catch below receives this, so an unknown explicit parent ends in a
                    ' message and a Nothing result, with no insert queued.
                    Throw New Exception("Errore in importazione produzione, l'articolo padre di riferimento non esiste.")
                End If
            End If


            If articoloPadreInAnagrafica IsNot Nothing Then

                Dotnet.Commons.Reflection.ObjectUtils.CopyProperties(articoloPadreInAnagrafica, artApp)

                ' An explicit parent marks the copy special and records the parent code. An
                ' inferred one clears those fields and, when set, moves A072 and A073 into A070
                ' and A071, blanking the sources.
                If strArticoloPadre.Trim <> "" Then
                    artApp.A121 = strArticoloPadre.Trim
                    artApp.ArticoloPadre = strArticoloPadre.Trim
                    artApp.Speciale = True
                Else
                    artApp.Speciale = False
                    artApp.A121 = ""
                    artApp.ArticoloPadre = ""


                    If articoloPadreInAnagrafica.A072 IsNot Nothing AndAlso articoloPadreInAnagrafica.A072 <> "" Then
                        artApp.A070 = articoloPadreInAnagrafica.A072
                        artApp.A072 = ""
                    End If

                    If articoloPadreInAnagrafica.A073 IsNot Nothing AndAlso articoloPadreInAnagrafica.A073 <> "" Then
                        artApp.A071 = articoloPadreInAnagrafica.A073
                        artApp.A073 = ""
                    End If


                End If
                artApp.StatoArticolo = ArticoloManager.statoArticolo.DACONTROLLARE
            Else
                artApp.StatoArticolo = ArticoloManager.statoArticolo.DACONTROLLARE
            End If


            ' Set after the property copy, so the new record takes the row's key, not the
            ' parent's.
            artApp.ChiaveArticolo = chiavepadre
            artApp.Stato = "NEW"
            artApp.UserIns = My.User.Name
            artApp.DataIns = Now()
            dataContext.Articolo.InsertOnSubmit(artApp)
            If commitChanges Then dataContext.SubmitChanges()
            Return artApp
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroArticoloMancaImpl_001 + ControlChars.NewLine + "---> " + campoCorrente, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            log4net.LogManager.GetLogger("VelvoroArticolo").Fatal("Errore nelle gestione della creazione degli articoli." + ControlChars.NewLine +
                                                                "Campo: " & campoCorrente, ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Both overloads return the original value, ignoring the editing type and any options.
    ''' </summary>
    Public Function editCampo(TipoEditing As String, ValoriOriginali As String, strOpzionale() As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function
    Public Function editCampo(TipoEditing As String, ValoriOriginali As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function

    Public Function GetValoreProprietaArticolo(ByRef appArticolo As Articolo, ByVal strProprieta As String) As String Implements IArticolo.GetValoreProprietaArticolo
        ' strProprieta must match a public Articolo property name exactly, since the lookup is
        ' case-sensitive. A Nothing value comes back as an empty string, and other values go
        ' through CStr.
        Dim valore As Object = appArticolo.GetType.GetProperty(strProprieta).GetValue(appArticolo, Nothing)
        Return If(valore Is Nothing, "", CStr(valore))
    End Function
End Class

' Creates a new Articolo by copying selected properties from a parent article, then inserts it and
' reads it back by its key. The parent is either the article named in R008 or the highest existing
' key that shares the new key's prefix. Properties are copied by reflection, and only those whose
' names appear in TraduzioneCampo rows for table Articolo. The editCampo overloads return their
' input unchanged, and GetValoreProprietaArticolo reads any Articolo property by name.
Imports System.Reflection

Public Class DummyArticoloImpl
    Implements IArticolo

    ''' <summary>
    ''' Reads go through dataContextEditing and the insert through dataContext. The result is a
    ''' fresh lookup by the new key, not articoloNew itself.
    ''' </summary>
    Function execute(ByVal rigaProd As ProdRiga, ByVal commitChanges As Boolean) As Articolo Implements IArticolo.execute
        Dim dataContext As New stickerDBDataContext
        Dim dataContextEditing As New stickerDBDataContext
        Dim arrProprietaEseguibili As IQueryable(Of String)
        Dim articoloPadre As Articolo
        Dim codiceArticoloPadre As String
        Dim articoloNew As New Articolo
        Dim listaProprieta As New List(Of String)

        codiceArticoloPadre = rigaProd.R008
        Dim nuovoCodiceArticolo As String = rigaProd.ChiaveArticolo
        'recupero il più grande articolo speciale inserito (che abbia 2 caratteri numerici inseriti valorizzati di default a 00)
        Dim maxSequenza As Integer = Len(rigaProd.ChiaveArticolo) - 2

        Dim Random As New Random

        ' With an empty R008, the parent is the highest-sorting article whose key matches the new
        ' key minus its last two characters. For "AB1200" the prefix is "AB12", so between
        ' "AB1201" and "AB1207" it picks "AB1207". With no match the new article gets only its
        ' key, state and insert data.
        If codiceArticoloPadre = "" Then
            'articolo padre passato vuoto, lo prendo come l'ultimo presente a sistema
            articoloPadre = (From artApp In dataContextEditing.Articolo Where Left(artApp.ChiaveArticolo, maxSequenza) = Left(nuovoCodiceArticolo, maxSequenza) Order By artApp.ChiaveArticolo Descending Select artApp).FirstOrDefault
        Else
            ' A named parent must exist, otherwise the import stops before anything is written.
            articoloPadre = ArticoloManager.findArticoloByCodice(codiceArticoloPadre)
            If articoloPadre Is Nothing Then
                Throw New Exception("Errore in importazione produzione, l'articolo padre di riferimento non esiste.")
            End If
        End If

        ' Properties not listed here keep their defaults on the new article.
        arrProprietaEseguibili = From campo In dataContextEditing.TraduzioneCampo Where campo.Tabella = "Articolo" Select campo.Campo

        For Each campo In arrProprietaEseguibili
            listaProprieta.Add(campo)
        Next

        If Not articoloPadre Is Nothing Then
            For Each info As PropertyInfo In articoloPadre.GetType().GetProperties
                If listaProprieta.Contains(info.Name) Then
                    info.SetValue(articoloNew, info.GetValue(articoloPadre, Nothing), Nothing)
                End If
            Next

            ' Only an explicitly named parent marks the copy as special and stores the parent code
            ' in A121. An inferred parent instead has A072 and A073 moved into A070 and A071,
            ' clearing the originals.
            If codiceArticoloPadre <> "" Then
                articoloNew.A121 = codiceArticoloPadre
                articoloNew.Speciale = True
            Else
                articoloNew.A121 = ""
                articoloNew.Speciale = False

                ' C'è da copiare il contenuto di articolo padre anche all'interno di A070, A071... che sono diverse dai campi su articolo
                If Not articoloPadre.A072 Is Nothing AndAlso articoloPadre.A072 <> "" Then
                    articoloNew.A070 = articoloPadre.A072
                    articoloNew.A072 = ""
                End If

                If Not articoloPadre.A073 Is Nothing AndAlso articoloPadre.A073 <> "" Then
                    articoloNew.A071 = articoloPadre.A073
                    articoloNew.A073 = ""
                End If

            End If
        End If


        ' Set after the copy so a listed ChiaveArticolo from the parent cannot survive.
        articoloNew.ChiaveArticolo = nuovoCodiceArticolo

        'devo recuperare l'id dello stato pianificato
        articoloNew.StatoArticolo = 2

        'proprieta inserimento
        articoloNew.UserIns = My.User.Name
        articoloNew.DataIns = Now

        dataContext.Articolo.InsertOnSubmit(articoloNew)
        dataContext.SubmitChanges()

        Return ArticoloManager.findArticoloByCodice(nuovoCodiceArticolo)
    End Function

    Function editCampo(ByVal TipoEditing As String, ByVal ValoriOriginali As String, ByVal strOpzionale() As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function

    Function editCampo(ByVal TipoEditing As String, ByVal ValoriOriginali As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function

    ''' <summary>
    ''' strProprieta must name a public property of Articolo. A Nothing value yields an empty
    ''' string, and any other value is returned converted to String.
    ''' </summary>
    Function GetValoreProprietaArticolo(ByRef appArticolo As Articolo, ByVal strProprieta As String) As String Implements IArticolo.GetValoreProprietaArticolo
        Dim ar As Articolo = appArticolo
        Dim proprieta As PropertyInfo = ar.GetType.GetProperty(strProprieta)

        If Not proprieta.GetValue(appArticolo, Nothing) Is Nothing Then
            Return proprieta.GetValue(appArticolo, Nothing)
        End If

        Return ""
    End Function
End Class

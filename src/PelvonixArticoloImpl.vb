Imports Dotnet.Commons.Reflection

Public Class PelvonixArticoloImpl
    Implements stickerManager.IArticolo


    ''' <summary>
    ''' Cerca, e crea se necessario, un articolo associato ad una nuova riga di produzione.
    ''' </summary>
    ''' <param name="rigaProd"></param>
    ''' <returns>ritorna l'articolo cercato o creato, tutti i dati dell'articolo vengono ricopiati nella riga stessa</returns>
    ''' <remarks></remarks>
    Public Function execute(rigaProd As ProdRiga, commitChanges As Boolean) As Articolo Implements IArticolo.execute
        ' Returns the existing article with the row's key, or creates a new one copying the fields
        ' of the existing article with the highest key among those starting with that key.
        Dim dataContext As New stickerDBDataContext
        Dim currentArt As Articolo
        Dim campoChiaveArt As String
        Dim itemArticolo As New Articolo
        Dim lstArticoliData As New List(Of String)
        Dim chiaveArticolo As String
        Dim lastUnilog As String
        Dim strMsgErrori As String = ""

        Try


            campoChiaveArt = ""

            'recupera tutti i campi significativi della riga letta.
            chiaveArticolo = rigaProd.ChiaveArticolo
            ' With a missing key the prefix is empty, so the query matches every article and
            ' the highest key overall is copied.
            If (chiaveArticolo Is Nothing) Then chiaveArticolo = ""


            'Recupera l'ultimo articolo univoco.
            lastUnilog = chiaveArticolo
            Dim iLenUnilog As Integer = lastUnilog.Length

            currentArt = (From artApp As Articolo In dataContext.Articolo Where artApp.ChiaveArticolo = chiaveArticolo).FirstOrDefault
            If currentArt IsNot Nothing Then Return currentArt

            Dim rndState As New Random
            currentArt = (From artApp As Articolo In dataContext.Articolo Where lastUnilog.Substring(0, iLenUnilog) = artApp.ChiaveArticolo.Substring(0, iLenUnilog) _
                          Order By artApp.ChiaveArticolo Descending).FirstOrDefault

            If Not currentArt Is Nothing Then
                'copia tutte le informazioni dall'articolo trovato.
                ObjectUtils.CopyProperties(currentArt, itemArticolo)

                'Crea il nuovo articolo.
                itemArticolo.StatoArticolo = ArticoloManager.statoArticolo.DACONTROLLARE


            Else
                'Crea il nuovo articolo.
                itemArticolo.StatoArticolo = ArticoloManager.statoArticolo.DACONTROLLARE


            End If

            itemArticolo.ChiaveArticolo = chiaveArticolo
            itemArticolo.Stato = "NEW"
            itemArticolo.UserIns = My.User.Name
            itemArticolo.DataIns = Now
            ' The insert is only queued in this method's own data context and reaches the
            ' database only through SubmitChanges below.
            dataContext.Articolo.InsertOnSubmit(itemArticolo)
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroArticoloMancaImpl_001 & vbNewLine & "---> " & strMsgErrori, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)

            Dim log As log4net.ILog = log4net.LogManager.GetLogger("DranetroArticolo")
            log.Fatal("Errore nelle gestione della creazione degli articoli." & vbNewLine & "Campo: " & strMsgErrori, ex)
            ' Errors are shown and logged at Fatal level, and the caller receives Nothing.
            Return Nothing
        End Try

        ' SubmitChanges is outside the Try, so its errors reach the caller instead of the
        ' message box.
        If commitChanges Then dataContext.SubmitChanges()
        Return itemArticolo
    End Function

    ''' <summary>
    ''' Both overloads return the value unchanged, so this article type edits nothing.
    ''' </summary>
    Public Function editCampo(TipoEditing As String, ValoriOriginali As String, strOpzionale() As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function
    Public Function editCampo(TipoEditing As String, ValoriOriginali As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function

    ''' <summary>
    ''' A null property value gives "", while an unknown property name leaves pInf as Nothing
    ''' and the call throws.
    ''' </summary>
    Public Function GetValoreProprietaArticolo(ByRef appArticolo As Articolo, strProprieta As String) As String Implements IArticolo.GetValoreProprietaArticolo
        Dim pInf As System.Reflection.PropertyInfo

        With appArticolo
            pInf = .GetType.GetProperty(strProprieta)
        End With

        With pInf
            If .GetValue(appArticolo, Nothing) IsNot Nothing Then
                Return CStr(.GetValue(appArticolo, Nothing))
            Else
                Return ""
            End If
        End With
    End Function

End Class

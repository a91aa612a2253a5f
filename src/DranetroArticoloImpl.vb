' Builds a new Articolo for a production row by cloning a parent article: either the one coded in
' R008, or else the highest-keyed article whose key matches all but the last two characters.
' execute copies the parent, adjusts the special-article fields and queues the insert, committing
' only on request. Any failure is shown to the user, logged and turned into a Nothing result. The
' other members pass values through unchanged or read a property by name.
Imports System.Data.Linq
Imports System.Linq.Expressions
Imports Dotnet.Commons.Reflection
Imports System.Data.Linq.SqlClient
Imports log4net

Public Class DranetroArticoloImpl

    Implements IArticoloManca, IArticolo
    Public Function execute(ByVal rigaProd As ProdRiga, ByVal commitChanges As Boolean) As Articolo Implements IArticoloManca.execute, IArticolo.execute

        Dim dbSticker As New stickerDBDataContext
        Dim deb As String = ""


        Dim appArticoloPadre As Articolo = Nothing
        Dim appNewArticolo As New Articolo
        Dim R008 As String = rigaProd.R008

        Dim appChiaveArticolo As String = rigaProd.ChiaveArticolo

        ' Prefix length for the fallback parent search: for key "ABC123" it is 4, so articles
        ' starting with "ABC1" qualify, and the descending order picks "ABC199" before "ABC100".
        Dim lunghezzaChiave As Integer = Len(rigaProd.ChiaveArticolo) - 2

        Try
            ' R008 is trimmed here, so a code made only of spaces also takes the fallback search;
            ' a Nothing R008 fails on Trim and ends in the Catch.
            If (R008.Trim = "") Then


                'se il vecchio articolo è vuoto allora ne prendo uno qualsiasi
                appArticoloPadre = (From artApp As Articolo In dbSticker.Articolo
                                    Where artApp.ChiaveArticolo.Substring(0, lunghezzaChiave) = appChiaveArticolo.Substring(0, lunghezzaChiave) _
                                    Order By artApp.ChiaveArticolo Descending Select artApp).FirstOrDefault


            Else

                appArticoloPadre = ArticoloManager.findArticoloByCodice(R008.Trim)
                If Not (appArticoloPadre Is Nothing) Then
                Else
                    ' Thrown inside the Try, so the caller never sees it: it leads to the message
                    ' box, the log entry and a Nothing result.
                    Throw New Exception("Errore in importazione produzione, l'articolo padre di riferimento non esiste.")
                End If
            End If

            ' Only the fallback search can leave the parent Nothing; the new article then carries
            ' just the key, state, user and date set below.
            If Not appArticoloPadre Is Nothing Then

                Dotnet.Commons.Reflection.ObjectUtils.CopyProperties(appArticoloPadre, appNewArticolo)

                If R008.Trim <> "" Then

                    appNewArticolo.A121 = R008.Trim
                    appNewArticolo.ArticoloPadre = R008.Trim
                    appNewArticolo.Speciale = True
                Else
                    appNewArticolo.Speciale = False
                    appNewArticolo.A121 = ""
                    appNewArticolo.ArticoloPadre = ""
                    ' For a non-special article, a non-empty A072 or A073 on the parent moves into
                    ' A070 or A071 and is cleared on the copy.
                    If Not appArticoloPadre.A072 Is Nothing Then
                        If appArticoloPadre.A072 <> "" Then
                            appNewArticolo.A070 = appArticoloPadre.A072
                            appNewArticolo.A072 = ""
                        End If

                    End If
                    If Not appArticoloPadre.A073 Is Nothing Then
                        If appArticoloPadre.A073 <> "" Then
                            appNewArticolo.A071 = appArticoloPadre.A073
                            appNewArticolo.A073 = ""
                        End If

                    End If


                End If

                appNewArticolo.StatoArticolo = ArticoloManager.statoArticolo.DACONTROLLARE
            Else
                appNewArticolo.StatoArticolo = ArticoloManager.statoArticolo.DACONTROLLARE


            End If

            ' Set after the property copy so the parent's key does not stay on the new article.
            appNewArticolo.ChiaveArticolo = appChiaveArticolo

            appNewArticolo.Stato = "NEW"
            appNewArticolo.UserIns = My.User.Name
            appNewArticolo.DataIns = Now
            ' InsertOnSubmit only queues the row; with commitChanges False nothing is written
            ' through this local data context.
            dbSticker.Articolo.InsertOnSubmit(appNewArticolo)

            If commitChanges Then
                dbSticker.SubmitChanges()
            End If

            Return appNewArticolo

        Catch ex As Exception
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroArticoloMancaImpl_001 + vbCrLf + "--->" + " " + deb, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            LogManager.GetLogger("DranetroArticolo").Fatal("Errore nelle gestione della creazione degli articoli." + vbCrLf + "Campo: " + deb, ex)
            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Both overloads hand back the original values unchanged, ignoring the editing type and any
    ''' options.
    ''' </summary>
    Public Function editCampo(ByVal TipoEditing As String, ByVal ValoriOriginali As String, ByVal strOpzionale() As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function

    Public Function editCampo(ByVal TipoEditing As String, ByVal ValoriOriginali As String) As String Implements IArticolo.editCampo
        Return ValoriOriginali
    End Function

    ''' <summary>
    ''' An unknown property name makes GetProperty return Nothing and the following GetValue call
    ''' throw; a Nothing value yields "", and other values are converted to String on return.
    ''' </summary>
    Public Function GetValoreProprietaArticolo(ByRef appArticolo As Articolo, ByVal strProprieta As String) As String Implements IArticolo.GetValoreProprietaArticolo

        With appArticolo
            Dim pinfo As System.Reflection.PropertyInfo = .GetType().GetProperty(strProprieta)
            If pinfo.GetValue(appArticolo, Nothing) Is Nothing = False Then
                Return pinfo.GetValue(appArticolo, Nothing)
            Else
                Return ""

            End If

        End With

    End Function
End Class

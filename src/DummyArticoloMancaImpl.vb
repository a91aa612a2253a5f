' Builds and saves a new Articolo for a production row, copying from a parent article only the
' properties named in TraduzioneCampo rows for the Articolo table. The parent lookup and the field
' list use a separate read context, while the insert goes through its own context and is always
' submitted. The saved article is then read back by its key. Unlike DranetroArticoloImpl, nothing
' is caught here, so every error reaches the caller.
Imports System.Data.Linq
Imports System.Linq.Expressions
Imports Dotnet.Commons.Reflection
Imports System.Data.Linq.SqlClient

Public Class DummyArticoloMancaImpl

    Implements IArticoloManca

    Public Function execute(ByVal rigaProd As ProdRiga, ByVal commitChanges As Boolean) As Articolo Implements IArticoloManca.execute

        Dim dbSticker As New stickerDBDataContext
        Dim dbSticker_Control As New stickerDBDataContext

        Dim appArticoloPadre As Articolo = Nothing
        Dim appNewArticolo As New Articolo
        Dim listaNomi As New List(Of String)
        Dim R008 As String = rigaProd.R008

        Dim appChiaveArticolo As String = rigaProd.ChiaveArticolo

        Dim lunghezzaChiave As Integer = Len(rigaProd.ChiaveArticolo) - 2

        ' R008 is not trimmed here; in VB a Nothing string compares equal to "", so it also takes
        ' the fallback search.
        If (R008 = "") Then


            'se il vecchio articolo è vuoto allora ne prendo uno qualsiasi
            appArticoloPadre = (From artApp As Articolo In dbSticker_Control.Articolo
                                Where Left(artApp.ChiaveArticolo, lunghezzaChiave) = Left(appChiaveArticolo, lunghezzaChiave) _
                                Order By artApp.ChiaveArticolo Descending Select artApp).FirstOrDefault


        Else

            appArticoloPadre = ArticoloManager.findArticoloByCodice(R008)
            If Not (appArticoloPadre Is Nothing) Then
            Else
                ' There is no Try in this method, so this exception reaches the caller.
                Throw New Exception("Errore in importazione produzione, l'articolo padre di riferimento non esiste.")
            End If

        End If

        Dim ElencoCampiDestinazione = From campo In dbSticker_Control.TraduzioneCampo _
             Where campo.Tabella = "Articolo" _
               Select campo.Campo
        ' The query runs here; the resulting names act as a whitelist for the property copy below.
        For Each nomeVar In ElencoCampiDestinazione
            listaNomi.Add(nomeVar)
        Next

        If appArticoloPadre Is Nothing = False Then
            For Each pi In appArticoloPadre.[GetType]().GetProperties()

                ' Properties not listed keep the defaults of a fresh Articolo.
                If listaNomi.Contains(pi.Name) = True Then
                    Dim currentValue As [Object] = pi.GetValue(appArticoloPadre, Nothing)
                    pi.SetValue(appNewArticolo, currentValue, Nothing)
                End If
            Next


            If R008 <> "" Then

                ' Only A121 records the parent code here; ArticoloPadre is not set.
                appNewArticolo.A121 = R008
                appNewArticolo.Speciale = True

            Else
                appNewArticolo.A121 = ""
                appNewArticolo.Speciale = False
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

        End If

        ' Overrides any ChiaveArticolo value copied from the parent.
        appNewArticolo.ChiaveArticolo = appChiaveArticolo

        appNewArticolo.StatoArticolo = ArticoloManager.statoArticolo.DACONTROLLARE

        appNewArticolo.UserIns = My.User.Name
        appNewArticolo.DataIns = Now
        dbSticker.Articolo.InsertOnSubmit(appNewArticolo)
        ' Submitted right away so the lookup by key below finds the new row.
        dbSticker.SubmitChanges()

        Return ArticoloManager.findArticoloByCodice(appChiaveArticolo)

    End Function

    Public Function GetValoreProprietaArticolo(ByRef appArticolo As Articolo, ByVal strProprieta As String) As String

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

Imports System.Data.SqlClient
Imports stickerManager.Manager

''' <summary>
''' frmImportazioneAnagrafica con il gestore Dranetro: importaArticoli esegue import.sql e
''' importAllegati.sql attraverso la ServerConnection (SMO) sul database di prova.
''' </summary>
<Collection("db")>
Public Class frmImportazioneAnagraficaTests

    ''' <summary>
    ''' All the keys share the TSTIMP prefix that LeggiArticoli filters on.
    ''' </summary>
    Private Shared ReadOnly Chiavi As String() = {"TSTIMP01", "TSTIMP02", "TSTIMP03"}

    <Fact>
    Public Sub Importa_TreArticoliInAppoggio_UnoPresenteDueNuovi_IlSecondoGiroNonCambiaNulla()
        ' TSTIMP01 è già in anagrafica; tutti e tre sono nella tabella di appoggio.
        Esegui("INSERT INTO Articolo (UserIns, DataIns, Stato, ChiaveArticolo, Speciale, A001) VALUES (N'test', GETDATE(), N'TEST', @chiave, 0, N'vecchio')", Chiavi(0))
        ' Every key goes into the staging table with A001 'nuovo <key>' and A002 'importato';
        ' TSTIMP01 also already exists with A001 'vecchio'.
        For Each chiave As String In Chiavi
            Esegui("INSERT INTO ImportArticolo (ChiaveArticolo, A001, A002) VALUES (@chiave, N'nuovo ' + @chiave, N'importato')", chiave)
        Next
        ' The import under test is the one selected by ProduzioneManager.
        If CFGManager.ProduzioneManager <> "DranetroImportManager" Then CFGManager.ProduzioneManager = "DranetroImportManager"

        Using f As New frmImportazioneAnagrafica
            Assert.True(f.importa())
            Assert.Equal(Global.stickerManager.My.Resources.LocalizedStrings.frmImportazioneAnagrafica_002, f.lblStato.Text)
        End Using
        Dim primoGiro As List(Of String) = LeggiArticoli()
        ' IDs are stripped before comparing; exactly three rows means TSTIMP01 was updated in
        ' place rather than duplicated, and the other two keys were added.
        Assert.Equal({"TSTIMP01|nuovo TSTIMP01|importato", "TSTIMP02|nuovo TSTIMP02|importato", "TSTIMP03|nuovo TSTIMP03|importato"},
                     primoGiro.Select(Function(r) r.Substring(r.IndexOf("|"c) + 1)).ToArray())

        Using f As New frmImportazioneAnagrafica
            Assert.True(f.importa())
        End Using
        ' This time the IDs are included, so the second run must neither recreate nor change any
        ' row.
        Assert.Equal(primoGiro, LeggiArticoli())
    End Sub

    ''' <summary>Le righe di Articolo delle chiavi di prova: ID|chiave|A001|A002, per chiave.</summary>
    Private Shared Function LeggiArticoli() As List(Of String)
        Dim righe As New List(Of String)
        Using cn As New SqlConnection(Global.stickerManager.My.MySettings.Default.stickerDBConnectionString)
            cn.Open()
            ' Ordering by key and then by ID keeps the list stable, so the two runs can be
            ' compared row by row.
            Using cmd As New SqlCommand("SELECT ID, ChiaveArticolo, A001, A002 FROM Articolo WHERE ChiaveArticolo LIKE N'TSTIMP%' ORDER BY ChiaveArticolo, ID", cn)
                Using rd As SqlDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        ' String.Join calls ToString on each column, so a NULL becomes an empty
                        ' segment.
                        righe.Add(String.Join("|", rd(0), rd(1), rd(2), rd(3)))
                    End While
                End Using
            End Using
        End Using
        Return righe
    End Function

    Private Shared Sub Esegui(ByVal sql As String, ByVal chiave As String)
        Using cn As New SqlConnection(Global.stickerManager.My.MySettings.Default.stickerDBConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@chiave", chiave)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Class

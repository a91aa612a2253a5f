' Reads and writes Desvar rows, identified by Chiave, Codice and Lingua, through SqlCommand
' objects built once in the constructor and bound to a new connection on every call. nuovo
' performs an upsert inside a transaction: it tries an update and inserts only when no row
' matched, optionally choosing the next free Sequenza. leggi returns every Codice of a Chiave in
' the requested language, with empty descriptions where that language has no row. The nested
' DesVar class is the read-only value carried in both directions.
Imports System.Data.Common
Imports System.Transactions

Namespace fendalia.common
    Public Class DesvarManager

        ''' <summary>
        ''' Commands and their parameter collections are instance state shared by every call. Values
        ''' set by one call stay until the next call overwrites them, so one instance must not run
        ''' two calls at once.
        ''' </summary>
        Private cmdNuovo As DbCommand
        Private cmdAggiorna As DbCommand
        Private cmdLeggi As DbCommand
        Private cmdLeggisequenza As DbCommand
        Private cmdLeggiChiaveCodice As DbCommand
        ''' <summary>
        ''' Options for the TransactionScope in nuovo: read committed isolation and a zero timespan
        ''' timeout.
        ''' </summary>
        Private TOP As TransactionOptions

        Public Sub New()
            init()
        End Sub

        ''' <summary>
        ''' Parameter names added here must match the names indexed in nuovo and leggi, because
        ''' values are set by name. Text fields are limited to 50 characters, except Note at 255.
        ''' </summary>
        Private Sub init()
            cmdNuovo = New Data.SqlClient.SqlCommand("INSERT INTO Desvar ( Chiave, Codice, Descrizione, Sequenza, Lingua, Note, UserIns, DataIns ) VALUES( @Chiave, @Codice, @Descrizione, @Sequenza, @Lingua, @Note, @UserIns, @DataIns )")
            cmdNuovo.Parameters.Add(New Data.SqlClient.SqlParameter("@Chiave", Data.SqlDbType.NVarChar, 50))
            cmdNuovo.Parameters.Add(New Data.SqlClient.SqlParameter("@Codice", Data.SqlDbType.NVarChar, 50))
            cmdNuovo.Parameters.Add(New Data.SqlClient.SqlParameter("@Descrizione", Data.SqlDbType.NVarChar, 50))
            cmdNuovo.Parameters.Add(New Data.SqlClient.SqlParameter("@Sequenza", Data.SqlDbType.Int))
            cmdNuovo.Parameters.Add(New Data.SqlClient.SqlParameter("@Lingua", Data.SqlDbType.NVarChar, 50))
            cmdNuovo.Parameters.Add(New Data.SqlClient.SqlParameter("@Note", Data.SqlDbType.NVarChar, 255))
            cmdNuovo.Parameters.Add(New Data.SqlClient.SqlParameter("@UserIns", Data.SqlDbType.NVarChar, 50))
            cmdNuovo.Parameters.Add(New Data.SqlClient.SqlParameter("@DataIns", Data.SqlDbType.DateTime))

            ' Chiave, Codice and Lingua select the row, and every other listed column is
            ' overwritten.
            cmdAggiorna = New Data.SqlClient.SqlCommand("UPDATE Desvar SET Descrizione = @Descrizione, Sequenza = @Sequenza, Note = @Note, UserMod = @UserMod, DataMod = @DataMod  WHERE ( Chiave = @Chiave AND Codice = @Codice AND Lingua = @Lingua )")
            cmdAggiorna.Parameters.Add(New Data.SqlClient.SqlParameter("@Descrizione", Data.SqlDbType.NVarChar, 50))
            cmdAggiorna.Parameters.Add(New Data.SqlClient.SqlParameter("@Sequenza", Data.SqlDbType.Int))
            cmdAggiorna.Parameters.Add(New Data.SqlClient.SqlParameter("@Note", Data.SqlDbType.NVarChar, 255))
            cmdAggiorna.Parameters.Add(New Data.SqlClient.SqlParameter("@UserMod", Data.SqlDbType.NVarChar, 50))
            cmdAggiorna.Parameters.Add(New Data.SqlClient.SqlParameter("@DataMod", Data.SqlDbType.DateTime))
            cmdAggiorna.Parameters.Add(New Data.SqlClient.SqlParameter("@Chiave", Data.SqlDbType.NVarChar, 50))
            cmdAggiorna.Parameters.Add(New Data.SqlClient.SqlParameter("@Codice", Data.SqlDbType.NVarChar, 50))
            cmdAggiorna.Parameters.Add(New Data.SqlClient.SqlParameter("@Lingua", Data.SqlDbType.NVarChar, 50))

            ' The grouped subquery lists each Chiave, Codice and Sequenza combination present in
            ' any language. The left join adds the requested language's Descrizione and Note,
            ' which isnull turns into empty strings when that language lacks the row.
            cmdLeggi = New Data.SqlClient.SqlCommand("SELECT DesvarNeutra.Chiave, DesvarNeutra.Codice, DesvarNeutra.Sequenza, isnull(DesvarLingua.Descrizione,'') AS Descrizione, isnull(DesvarLingua.Note,'') AS Note FROM (SELECT Chiave, Codice, Sequenza FROM DesVar GROUP BY Chiave, Codice, Sequenza) AS DesvarNeutra LEFT OUTER JOIN (SELECT Chiave, Codice, Sequenza, Descrizione, Note FROM DesVar AS DesVar_1 WHERE (Lingua = @Lingua)) AS DesvarLingua ON DesvarNeutra.Chiave = DesvarLingua.Chiave AND DesvarNeutra.Codice = DesvarLingua.Codice AND DesvarNeutra.Sequenza = DesvarLingua.Sequenza WHERE ( DesvarNeutra.Chiave = @Chiave ) ORDER BY Chiave,Sequenza")

            cmdLeggi.Parameters.Add(New Data.SqlClient.SqlParameter("@Chiave", Data.SqlDbType.NVarChar, 50))
            cmdLeggi.Parameters.Add(New Data.SqlClient.SqlParameter("@Lingua", Data.SqlDbType.NVarChar, 50))


            ' Same query narrowed to one Codice, ordered by Sequenza only.
            cmdLeggiChiaveCodice = New Data.SqlClient.SqlCommand("SELECT DesvarNeutra.Chiave, DesvarNeutra.Codice, DesvarNeutra.Sequenza, isnull(DesvarLingua.Descrizione,'') AS Descrizione, isnull(DesvarLingua.Note,'') AS Note FROM (SELECT Chiave, Codice, Sequenza FROM DesVar GROUP BY Chiave, Codice, Sequenza) AS DesvarNeutra LEFT OUTER JOIN (SELECT Chiave, Codice, Sequenza, Descrizione, Note FROM DesVar AS DesVar_1 WHERE (Lingua = @Lingua)) AS DesvarLingua ON DesvarNeutra.Chiave = DesvarLingua.Chiave AND DesvarNeutra.Codice = DesvarLingua.Codice AND DesvarNeutra.Sequenza = DesvarLingua.Sequenza WHERE ( DesvarNeutra.Chiave = @Chiave AND DesvarNeutra.Codice = @Codice ) ORDER BY Sequenza")
            cmdLeggiChiaveCodice.Parameters.Add(New Data.SqlClient.SqlParameter("@Chiave", Data.SqlDbType.NVarChar, 50))
            cmdLeggiChiaveCodice.Parameters.Add(New Data.SqlClient.SqlParameter("@Codice", Data.SqlDbType.NVarChar, 50))
            cmdLeggiChiaveCodice.Parameters.Add(New Data.SqlClient.SqlParameter("@Lingua", Data.SqlDbType.NVarChar, 50))

            ' MAX over no rows returns a single NULL, which nuovo turns into sequence 1.
            cmdLeggisequenza = New Data.SqlClient.SqlCommand("SELECT MAX(Sequenza) as NewSequenza FROM Desvar WHERE ( Chiave = @Chiave)")
            cmdLeggisequenza.Parameters.Add(New Data.SqlClient.SqlParameter("@Chiave", Data.SqlDbType.NVarChar, 50))

            TOP = New TransactionOptions()
            TOP.IsolationLevel = Transactions.IsolationLevel.ReadCommitted
            TOP.Timeout = New TimeSpan(0, 0, 0)
        End Sub

        ''' <summary>
        ''' The update runs first so an existing Chiave, Codice, Lingua row is changed in place. The
        ''' insert runs only when the update touched zero rows.
        ''' </summary>
        Public Sub nuovo(ByVal DesVar As DesVar)
            ' A connection opened inside the scope enlists in it by default, so the update and
            ' insert commit together only when tx.Complete is reached. An exception skips
            ' Complete, and disposing the scope rolls the work back.
            Using tx As New TransactionScope(TransactionScopeOption.Required, TOP)
                Try
                    Using cn As DbConnection = New Data.SqlClient.SqlConnection(My.Settings.stickerDBConnectionString)
                        cn.Open()
                        cmdAggiorna.Connection = cn
                        cmdAggiorna.Parameters("@Descrizione").Value = DesVar.Descrizione
                        cmdAggiorna.Parameters("@Sequenza").Value = DesVar.Sequenza
                        cmdAggiorna.Parameters("@Note").Value = DesVar.Note
                        cmdAggiorna.Parameters("@UserMod").Value = "admin"
                        cmdAggiorna.Parameters("@DataMod").Value = Now
                        cmdAggiorna.Parameters("@Chiave").Value = DesVar.Chiave
                        cmdAggiorna.Parameters("@Codice").Value = DesVar.Codice
                        cmdAggiorna.Parameters("@Lingua").Value = DesVar.Lingua
                        If cmdAggiorna.ExecuteNonQuery = 0 Then
                            cmdNuovo.Connection = cn
                            cmdNuovo.Parameters("@Chiave").Value = DesVar.Chiave
                            cmdNuovo.Parameters("@Codice").Value = DesVar.Codice
                            cmdNuovo.Parameters("@Descrizione").Value = DesVar.Descrizione
                            ' Sequenza -99, the default of the second DesVar constructor, asks for
                            ' the next number after the current maximum for the Chiave across all
                            ' Codice and languages. With sequences 2 and 5 the insert gets 6. With
                            ' none, ExecuteScalar returns DBNull, whose empty text fails TryParse,
                            ' so max stays 0 and the insert gets 1.
                            If DesVar.Sequenza <> -99 Then
                                cmdNuovo.Parameters("@Sequenza").Value = DesVar.Sequenza
                            Else
                                'prelevo l'ultima sequenza possibile
                                Dim max As Integer
                                cmdLeggisequenza.Connection = cn
                                cmdLeggisequenza.Parameters("@Chiave").Value = DesVar.Chiave
                                Integer.TryParse(cmdLeggisequenza.ExecuteScalar.ToString, max)
                                cmdNuovo.Parameters("@Sequenza").Value = max + 1
                            End If
                            cmdNuovo.Parameters("@Lingua").Value = DesVar.Lingua
                            cmdNuovo.Parameters("@Note").Value = DesVar.Note
                            cmdNuovo.Parameters("@UserIns").Value = "admin"
                            cmdNuovo.Parameters("@DataIns").Value = Now
                            cmdNuovo.ExecuteNonQuery()
                        End If
                    End Using
                    tx.Complete()
                Catch ex As System.Exception
                    ' Any failure, including opening the connection, is rethrown with this message
                    ' and the original as inner exception.
                    Throw New System.Exception("Errore nella creazione della nuova chiave in desvar.", ex)
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' An empty Codice reads the whole Chiave with cmdLeggi, and any other value reads only
        ''' that Codice. A Nothing Lingua falls back to CFGManager.LinguaBase. Any exception returns
        ''' Nothing, so callers can tell a failure from an empty list.
        ''' </summary>
        Public Function leggi(ByVal Chiave As String, Optional ByVal Codice As String = "", Optional ByVal Lingua As String = Nothing) As List(Of DesVar)
            Dim dr As DbDataReader = Nothing
            Dim lista As New List(Of DesVar)
            If Lingua Is Nothing Then Lingua = Manager.CFGManager.LinguaBase
            Try
                Using cn As DbConnection = New Data.SqlClient.SqlConnection(My.Settings.stickerDBConnectionString)
                    cn.Open()
                    If Codice = "" Then
                        cmdLeggi.Connection = cn
                        cmdLeggi.Parameters("@Chiave").Value = Chiave
                        cmdLeggi.Parameters("@Lingua").Value = Lingua
                        dr = cmdLeggi.ExecuteReader
                    Else
                        cmdLeggiChiaveCodice.Connection = cn
                        cmdLeggiChiaveCodice.Parameters("@Chiave").Value = Chiave
                        cmdLeggiChiaveCodice.Parameters("@Codice").Value = Codice
                        cmdLeggiChiaveCodice.Parameters("@Lingua").Value = Lingua
                        dr = cmdLeggiChiaveCodice.ExecuteReader
                    End If
                    While dr.Read
                        ' Each DesVar takes the Chiave and Lingua passed in rather than values
                        ' read from the row. Descrizione and Note arrive as empty strings when
                        ' untranslated.
                        lista.Add(New DesVar(Chiave, dr.Item("Codice"), dr.Item("Descrizione"), dr.Item("Sequenza"), Lingua, dr.Item("Note")))
                    End While
                    dr.Close()
                    Return lista
                End Using
            Catch ex As Exception
                Return Nothing
            Finally
                ' Closes a reader left open when an exception interrupted reading; on the normal
                ' path it is already closed.
                If Not dr Is Nothing AndAlso Not dr.IsClosed Then dr.Close()
                lista = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Immutable carrier for one Desvar row, with every value fixed at construction.
        ''' </summary>
        Public Class DesVar

            ''' <summary>
            ''' Set only by the first constructor; the second leaves it 0.
            ''' </summary>
            Private mID As Integer
            Private mChiave As String
            Private mCodice As String
            Private mDescrizione As String
            Private mSequenza As Integer
            Private mLingua As String
            Private mNote As String

            Public ReadOnly Property ID() As Integer
                Get
                    Return mID
                End Get
            End Property
            Public ReadOnly Property Chiave() As String
                Get
                    Return mChiave
                End Get
            End Property
            Public ReadOnly Property Codice() As String
                Get
                    Return mCodice
                End Get
            End Property
            Public ReadOnly Property Descrizione() As String
                Get
                    Return mDescrizione
                End Get
            End Property
            Public ReadOnly Property Sequenza() As Integer
                Get
                    Return mSequenza
                End Get
            End Property
            Public ReadOnly Property Lingua() As String
                Get
                    Return mLingua
                End Get
            End Property
            Public ReadOnly Property Note() As String
                Get
                    Return mNote
                End Get
            End Property

            ''' <summary>
            ''' Constructor with an explicit ID; a Nothing Lingua becomes CFGManager.LinguaBase.
            ''' </summary>
            Public Sub New(ByVal Chiave As String, ByVal Codice As String, ByVal Descrizione As String, ByVal Sequenza As Integer, ByVal ID As Integer, Optional ByVal Lingua As String = Nothing, Optional ByVal Note As String = "")
                mChiave = Chiave
                mCodice = Codice
                mDescrizione = Descrizione
                mSequenza = Sequenza
                mID = ID
                If Lingua Is Nothing Then mLingua = Manager.CFGManager.LinguaBase Else mLingua = Lingua
                mNote = Note
            End Sub

            ''' <summary>
            ''' Without an ID. Sequenza defaults to -99, which nuovo reads as a request to append
            ''' after the current highest sequence.
            ''' </summary>
            Public Sub New(ByVal Chiave As String, ByVal Codice As String, ByVal Descrizione As String, Optional ByVal Sequenza As Integer = -99, Optional ByVal Lingua As String = Nothing, Optional ByVal Note As String = "")
                mChiave = Chiave
                mCodice = Codice
                mDescrizione = Descrizione
                mSequenza = Sequenza
                If Lingua Is Nothing Then mLingua = Manager.CFGManager.LinguaBase Else mLingua = Lingua
                mNote = Note
            End Sub

        End Class

    End Class
End Namespace

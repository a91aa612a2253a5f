Imports Janus.Windows.GridEX

''' <summary>
''' Utility sulle griglie
''' </summary>
''' <remarks>22/01/2013</remarks>
Public Class GridUtils

    ''' <summary>
    ''' Traduce le colonne della griglia sulla base della tabella e della configurazione del database per la traduzione
    ''' </summary>
    ''' <param name="grid">Grid da tradurre</param>
    ''' <param name="tabella">Tabella DB di riferimento (i nomi delle colonne nel campo chiave saranno quelli Name della colonna griglia)</param>
    ''' <remarks>04/02/2013</remarks>
    Public Shared Sub caricaNomiColonna(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal tabella As String)

        Dim dbTraduzione As New TraduzioniDataContext
        Dim strTraduzione As String = ""

        Dim gridCol As GridEXColumn
        Try
            For Each gridCol In grid.RootTable.Columns

                ' The lookup uses the column's DataMember and the active language key. The key is
                ' read again from the database for every column.
                dbTraduzione.getTraduzioneCampo(tabella, gridCol.DataMember, LocalizationManager.leggiChiaveLinguaBase(), strTraduzione)
                'deve essere tradotto così il nome colonna
                If strTraduzione <> "" Then
                    gridCol.Caption = strTraduzione
                Else
                    ' Columns without a translation are hidden instead of showing the raw field
                    ' name.
                    gridCol.Visible = False
                End If

            Next

        Catch ex As Exception
            ' A failure stops at the current column. Columns already handled keep their new
            ' captions and visibility.
            Throw New Exception(My.Resources.LocalizedStrings.GridUtils_001, ex)
        End Try
    End Sub

End Class

' Builds the field list for the PDF print table from the base-language field translations and
' attaches, when one exists, each field's mapped source table and field.
Imports stickerManager.Manager
Imports System
Imports System.Data.Linq
Imports System.Collections.Generic
Imports System.Linq
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports System.Transactions
Imports System.Drawing
Imports Janus.Data
Imports Janus.Windows

Imports stickerManager.FacadeManager
Imports Microsoft.SqlServer

Partial Public Class PelvonixBaseUtil
    Implements IBaseUtil

#Region "Funzioni private per gestione valenze e proprietà sulle query"
    ''' <summary>
    ''' Funzione che ritorna la tabella di origine dalla tabella contenente i campi ed i riferimenti alla tabella anagrafica
    ''' </summary>
    Private Function ValutaProprietaPrintPDF() As List(Of ProprietaCampi)
        ' Keeps only translations in CFGManager.LinguaBase for the table returned by
        ' TabellaPrintPDF(); the query is not run until the join below.
        Dim AppTable = (From campi In myDataContext.TraduzioneCampo Where campi.Lingua = CFGManager.LinguaBase _
                     And TabellaPrintPDF() = campi.Tabella Select Campo = campi.Campo, Descrizione = campi.Traduzione, Tabella = campi.Tabella)
        ' Group Join with DefaultIfEmpty acts as a left outer join on field and table, so unmapped
        ' fields still appear, with an empty source table and Nothing as source field.
        Return (From appAss In AppTable Group Join appMappa In myDataContext.MappaCampi _
                                     On appAss.Campo Equals appMappa.CampoDestinazione _
                      And appAss.Tabella Equals appMappa.TabellaDestinazione Into RightTableResoult = Group _
                      From apptest In RightTableResoult.DefaultIfEmpty _
                      Select New ProprietaCampi(appAss.Campo, appAss.Descrizione, If(apptest Is Nothing, String.Empty, apptest.TabellaOrigine), If(apptest Is Nothing, Nothing, apptest.CampoOrigine))).ToList
    End Function

#End Region


End Class

' Helpers for SytavioBaseUtil that read lookup data with LINQ over myDataContext and
' PDFdataContext. PrintPDF field properties come from base-language translations left-joined to
' field mappings, and companies come from TestiDesVar rows keyed "Costruttori". A reflection-based
' copy and a logged translation lookup complete the set.
Imports stickerManager.Manager
Imports System.Data.SqlClient
Imports System.Transactions
Imports log4net
Imports stickerManager.Logging
Imports stickerManager.ModuliPDFDataContextExtension

Partial Public Class SytavioBaseUtil
    Implements IBaseUtil

    ''' <summary>
    ''' Each result pairs a translated field with its source table and field, or with an empty table
    ''' and a Nothing field when no MappaCampi row matches.
    ''' </summary>
    Private Function ValutaProprietaPrintPDF() As System.Collections.Generic.List(Of ProprietaCampi)
        Dim listaCampi = From campi In myDataContext.TraduzioneCampo _
                         Where campi.Lingua = Manager.CFGManager.LinguaBase _
                           And campi.Tabella = TabellaPrintPDF() _
                         Select campi.Campo, Descrizione = campi.Traduzione, campi.Tabella

        ' Group Join plus DefaultIfEmpty acts as a left outer join, so every translated field is
        ' kept even without a mapping; rows match on both field and table.
        Return (From appAss In listaCampi _
                Group Join appMappa In myDataContext.MappaCampi _
                    On appAss.Campo Equals appMappa.CampoDestinazione _
                    And appAss.Tabella Equals appMappa.TabellaDestinazione _
                    Into RightTableResoult = Group _
                From apptest In RightTableResoult.DefaultIfEmpty() _
                Select New ProprietaCampi(appAss.Campo, appAss.Descrizione, _
                                          If(apptest Is Nothing, String.Empty, apptest.TabellaOrigine), _
                                          If(apptest Is Nothing, Nothing, apptest.CampoOrigine))).ToList
    End Function

    Private Function CaricaListaSocieta() As System.Collections.Generic.List(Of Societa)
        ' Codice becomes the company key and Note becomes the brand.
        Dim listaSocieta = From appDesVar In myDataContext.TestiDesVar _
                           Where appDesVar.Chiave = "Costruttori" _
                           Select Chiave = appDesVar.Codice, appDesVar.Descrizione, Marchio = appDesVar.Note

        Return (From appSoc In listaSocieta _
                Select New Societa(appSoc.Chiave, appSoc.Descrizione, appSoc.Marchio)).ToList
    End Function

    ''' <summary>
    ''' Predicate for list searches; it compares against the shared testCodiceSocieta field, which
    ''' must be set before the call, and treats Nothing as no match.
    ''' </summary>
    Private Function findSocieta(socApp As Societa) As Boolean
        If (socApp Is Nothing) Then
            Return False
        End If
        Return testCodiceSocieta = socApp.Codice
    End Function

    ''' <summary>
    ''' Shallow copy: each public property value is assigned as is, so reference-typed values stay
    ''' shared with the source.
    ''' </summary>
    Private Function ClonaPrintPDF(appPrintPDF As PrintPDF) As PrintPDF
        Dim returnObj As New PrintPDF
        For Each prop As Reflection.PropertyInfo In appPrintPDF.GetType.GetProperties
            prop.SetValue(returnObj, prop.GetValue(appPrintPDF, Nothing), Nothing)
        Next
        Return returnObj
    End Function

    ''' <summary>
    ''' Returns whatever getCampoTraduzione leaves in Return_Codice, which starts as Nothing; any
    ''' exception is logged under PrintManager and yields Nothing.
    ''' </summary>
    Private Function GetCampoProprieta(strProprieta As String, strLingua As String) As String
        Dim Return_Codice As String = Nothing
        Try
            PDFdataContext.getCampoTraduzione("PrintPDF", strProprieta, strLingua, Return_Codice)
            Return Return_Codice
        Catch ex As Exception
            LogManager.GetLogger("PrintManager").Error("Errore in caricamento campo Pxxx da PrintPDF per il campo " & strProprieta & ".", ex)
            Return Nothing
        End Try
    End Function
End Class

' Builds field descriptors for the print-PDF table: each base-language caption is paired with its
' source table and field from the field mapping, if one exists.
Imports System.Data.SqlClient
Imports System.Data.Linq
Imports stickerManager.Manager


Partial Public Class EvdafenBaseUtil
    Implements IBaseUtil


#Region "DataContexts and EndPoint Configuration"
#End Region

    Private Function ValutaProprietaPrintPDF() As List(Of ProprietaCampi)

        Dim myTraduzione = From campi In myDataContext.TraduzioneCampo
                           Where campi.Lingua = CFGManager.LinguaBase And campi.Tabella = TabellaPrintPDF()
                           Select New With {.Campo = campi.Campo, .Descrizione = campi.Traduzione, .Tabella = campi.Tabella}

        ' Left join on field and table together: an unmapped translation still yields one entry,
        ' with an empty source table and Nothing as source field; two matching mappings yield two
        ' entries.
        Dim mytraduzione2 = From appAss In myTraduzione
                            Group Join appMappa In myDataContext.MappaCampi
                            On appAss.Campo Equals appMappa.CampoDestinazione And appAss.Tabella Equals appMappa.TabellaDestinazione
                            Into RightTableResoult = Group
                            From apptest In RightTableResoult.DefaultIfEmpty
                            Select New ProprietaCampi(appAss.Campo, appAss.Descrizione,
                                                      If(apptest Is Nothing, String.Empty, apptest.TabellaOrigine),
                                                      If(apptest Is Nothing, Nothing, apptest.CampoOrigine))

        ' ToList runs both deferred queries against myDataContext in one go.
        Return mytraduzione2.ToList()
    End Function


End Class

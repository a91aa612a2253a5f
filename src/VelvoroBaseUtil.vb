' Rebuilds the PrintPDF field mapping and then lists every PrintPDF field together with the source
' it is fed from. The constructor opens a single stickerDBDataContext and uses it for both steps.
' InserisciRecordMappa first replaces all MappaCampi rows targeting PrintPDF inside one
' transaction. ValutaProprietaPrintPDF then left-joins the base-language field translations with
' those rows and stores the result in CampiDaValorizzare. The mapping must be written before the
' join runs, because the join reads whatever rows are in the table at that moment. RitornaBurner
' is a standalone lookup that works through its own VelvoroDataContext.
Imports log4net
Imports stickerManager.Manager

Partial Public Class VelvoroBaseUtil
    Implements IBaseUtil
    ''' <summary>
    ''' Shared by every instance; in this code it is written to only when rebuilding the mapping
    ''' fails.
    ''' </summary>
    Private Shared ReadOnly logger As ILog = LogManager.GetLogger("EvdafenBaseUtil")

    ''' <summary>
    ''' Created once in the constructor; both the mapping rewrite and the later join go through this
    ''' same context.
    ''' </summary>
    Private myDataContext As stickerDBDataContext
    Private PDFdataContext As ModuliPDFDataContext

    Private listaArticoli As List(Of Articolo)
    Private listaEstensione As List(Of EstensioneArticolo)

    Private testChiaveArticolo As String
    Private testCodiceSocieta As String

    'Lista delle propreità valorizzare
    Private CampiDaValorizzare As List(Of ProprietaCampi)

    'Costanti per il posizionamento del testo nel PDF
    Private Const appFattore As Single = 2.9411764705882352941176470588235
    Private Const offsetX As Single = 0
    Private Const offsetY As Single = 0

#Region "Eco7"
    ''' <summary>
    ''' The order matters. InserisciRecordMappa writes the mapping rows first, so
    ''' ValutaProprietaPrintPDF's join sees the freshly written rows rather than stale ones.
    ''' </summary>
    Public Sub New(ByVal blnReimpostaCampi As Boolean)
        myDataContext = New stickerDBDataContext
        PDFdataContext = New ModuliPDFDataContext

        'Inserisco i record per mappare PrintPDF se non esistono
        InserisciRecordMappa()

        'Ritorno la lista dele propieta con i campi da valorizzare
        'Campi che hanno un campo nella tabella TraduzionaCampo
        'Che contiene PrintPDF come tabella origine
        CampiDaValorizzare = ValutaProprietaPrintPDF()


    End Sub

    ''' <summary>
    ''' This returns the first XML_BURNER whose BUR_Articolo matches, or Nothing when none does.
    ''' There is no ordering, so with duplicates any one of them may come back. A new
    ''' VelvoroDataContext is created on each call.
    ''' </summary>
    Private Function RitornaBurner(strIDControlBox As String) As XML_BURNER
        Dim ctx As New VelvoroDataContext
        Return (From appBurner In ctx.XML_BURNER Where appBurner.BUR_Articolo = strIDControlBox).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Deletes every MappaCampi row whose destination is PrintPDF, then inserts 20 fixed mappings.
    ''' The targets run from P004 through P067, and each source column is taken from Articolo,
    ''' ProdRiga or ProdDettaglio. All of this happens inside one TransactionScope, so the table is
    ''' never left half rebuilt.
    ''' </summary>
    Private Sub InserisciRecordMappa()
        ' Captured once inside the scope so that all 20 inserted rows carry the identical DataIns
        ' timestamp.
        Dim DataGen As DateTime

        Dim recMappa As New MappaCampi
        Try
            'Inserimento campi per la mappatura di PrintPDF
            Using transRead As New Transactions.TransactionScope
                DataGen = Now

                'Cancello il vecchio mapping
                myDataContext.MappaCampi.DeleteAllOnSubmit(From appMappa In myDataContext.MappaCampi Where appMappa.TabellaDestinazione = "PrintPDF" Select appMappa)
                ' This submit deletes the old rows before anything is inserted. Complete is
                ' reached only after the final SubmitChanges, so an exception before then leaves
                ' the scope uncompleted, and disposing it rolls this deletion back as well.
                myDataContext.SubmitChanges()

                'Inserisco i nuovi campi da mappare
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A071"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P004"
                ' My.User.Name records the current principal's name as the user who inserted the
                ' row.
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                ' A fresh instance is needed for each row. InsertOnSubmit tracks the object it is
                ' given, so reusing recMappa would overwrite the row already queued instead of
                ' adding a new one.
                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A004"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P016"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)


                ' This is the only mapping whose source column is the article key rather than an
                ' A-prefixed field.
                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "ChiaveArticolo"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P017"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "ProdRiga"
                recMappa.CampoOrigine = "IDProduzione"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P018"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "ProdRiga"
                recMappa.CampoOrigine = "ID"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P019"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                ' ProdDettaglio feeds only this one field, P020; the other non-Articolo sources
                ' all come from ProdRiga.
                recMappa.TabellaOrigine = "ProdDettaglio"
                recMappa.CampoOrigine = "ID"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P020"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "ProdRiga"
                recMappa.CampoOrigine = "R002"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P022"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "ProdRiga"
                recMappa.CampoOrigine = "R003"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P023"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "ProdRiga"
                recMappa.CampoOrigine = "R006"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P024"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A199"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P025"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A015"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P026"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A016"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P028"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A029"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P032"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A032"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P033"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A030"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P052"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "ProdRiga"
                recMappa.CampoOrigine = "R017"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P063"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A220"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P064"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A221"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P065"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A222"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P066"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                recMappa.TabellaOrigine = "Articolo"
                recMappa.CampoOrigine = "A223"
                recMappa.TabellaDestinazione = "PrintPDF"
                recMappa.CampoDestinazione = "P067"
                recMappa.UserIns = My.User.Name
                recMappa.DataIns = DataGen
                myDataContext.MappaCampi.InsertOnSubmit(recMappa)

                recMappa = New MappaCampi
                ' A single submit sends all 20 queued inserts together.
                myDataContext.SubmitChanges()
                ' Marks the scope for commit, so the deletion and the inserts become permanent
                ' together when the Using block disposes it.
                transRead.Complete()
            End Using

        Catch ex As Exception
            ' The exception is logged and swallowed, so construction goes on. If the transaction
            ' rolled back, the old PrintPDF mapping rows remain in place and the join that follows
            ' reads those.
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Produces one ProprietaCampi for each PrintPDF translation row in the base language, paired
    ''' with its source table and column when a mapping exists for it.
    ''' </summary>
    Private Function ValutaProprietaPrintPDF() As List(Of ProprietaCampi)
        Dim AppRet As List(Of ProprietaCampi)

        ' Keeps only translations in CFGManager.LinguaBase whose Tabella equals TabellaPrintPDF().
        ' Fields that have no translation in the base language never reach the result, even if
        ' they are mapped.
        Dim appListaTraduzione = From campi In myDataContext.TraduzioneCampo _
        Where campi.Lingua = CFGManager.LinguaBase And campi.Tabella = TabellaPrintPDF() _
        Select campi.Campo, Descrizione = campi.Traduzione, campi.Tabella


        ' The group join plus DefaultIfEmpty acts as a left outer join on both field and table.
        ' For example, if TabellaPrintPDF() yields "PrintPDF", field P004 meets the row
        ' Articolo/A071 and becomes ("P004", its description, "Articolo", "A071"). A translated
        ' field with no mapping comes out with String.Empty as its table and Nothing as its
        ' column. A field matched by several mapping rows appears once per match.
        Dim appListaCampiDestinazione = From appAss In appListaTraduzione _
        Group Join appMappa In myDataContext.MappaCampi _
        On appAss.Campo Equals appMappa.CampoDestinazione _
        And appAss.Tabella Equals appMappa.TabellaDestinazione _
        Into RightTableResoult = Group _
        From apptest In RightTableResoult.DefaultIfEmpty() _
        Select New ProprietaCampi(appAss.Campo, appAss.Descrizione, If(apptest Is Nothing, String.Empty, apptest.TabellaOrigine), If(apptest Is Nothing, Nothing, apptest.CampoOrigine))

        ' ToList runs the query here, so the returned list is a snapshot. Later changes to the
        ' translations or the mapping are not reflected in it.
        AppRet = appListaCampiDestinazione.ToList()


        Return AppRet
    End Function

#End Region

End Class

Imports System.Data.Linq
Imports System.Runtime.Remoting
Imports System.Transactions
Imports Janus.Windows.GridEX.EditControls
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Web.HttpUtility
Imports Janus.Windows.EditControls
Imports stickerManager.clsExternalApplication

Partial Public Class SytavioBaseUtil
    Implements IBaseUtil


    ''' <summary>
    ''' Rebuilds the whole PrintPDF field mapping from the fixed list below. Every MappaCampi row
    ''' whose TabellaDestinazione is "PrintPDF" is removed first, so afterwards this list is the
    ''' complete mapping. A label field that is not listed, such as P001, P004 or P012, ends up with
    ''' no source at all. Any PrintPDF row added by other means is lost on the next run. Rows for
    ''' other destination tables are never touched. Errors do not reach the caller: they are only
    ''' logged, and the method returns normally either way.
    ''' </summary>
    Private Sub InserisciRecordMappa()

            ' Declared outside the Try and reassigned for every mapping; each block must start
            ' from a new instance.
            Dim appMappa As New MappaCampi
            ' The Using sits inside the Try, so the scope is disposed and the work rolled back
            ' before the Catch logs. A failure during the commit at End Using is therefore also
            ' caught and logged.
            Try
                ' The delete and all inserts share this scope. If anything throws before
                ' tx.Complete, leaving the Using disposes the scope without completing it. Both
                ' SubmitChanges calls then roll back, so the old mapping stays intact instead of
                ' being left empty or half filled.
                Using tx As New TransactionScope

                    ' Captured once so every row of this run carries the identical DataIns. The
                    ' rows of one rebuild can then be told apart from another rebuild by timestamp
                    ' alone. Reading Now separately for each row would give slightly different
                    ' stamps within the same run.
                    Dim dataInserita As DateTime
                    ' Local machine time, not UTC.
                    dataInserita = Microsoft.VisualBasic.Now

                    ' This filter is the only thing limiting the delete. Widening or dropping it
                    ' would wipe mappings for other destination tables. Every new row below is
                    ' written with the same literal "PrintPDF". The two must stay identical, or
                    ' the next run will not find and replace the rows this run creates.
                    myDataContext.MappaCampi.DeleteAllOnSubmit(From mappa In myDataContext.MappaCampi Where mappa.TabellaDestinazione = "PrintPDF")
                    ' Submitted on its own so the deletes are sent to the database before any
                    ' insert is queued. It runs inside the same scope, so it is not final until
                    ' tx.Complete and the end of the Using, and a later failure undoes it. Because
                    ' myDataContext is shared, any other changes already pending in it are
                    ' submitted here too, inside this transaction.
                    myDataContext.SubmitChanges()

                    ' Each mapping is one row: source table and column on one side, label field on
                    ' the other. Names are stored as plain strings, and nothing here checks them
                    ' against the real tables, so a misspelt name is saved as given without an
                    ' error. Every CampoDestinazione occurs only once in this list. A source
                    ' column may occur more than once: IDProduzione feeds both P002 and P164.
                    appMappa.TabellaOrigine = "ProdRiga"
                    ' The delete filter picks rows only by TabellaDestinazione. TabellaOrigine and
                    ' CampoOrigine play no part in choosing what the next run removes, so a source
                    ' can be changed here without leaving an old row behind.
                    appMappa.CampoOrigine = "IDProduzione"
                    ' Each block sets the same six properties in the same order. A block that left
                    ' TabellaDestinazione unset would not match the delete filter, so its row
                    ' would survive the next rebuild and stay alongside the new one.
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' The blocks are not in field order: P008 comes before P006, P007 and P003.
                    ' The list order is not what links a source to a field; the pair stored on
                    ' each row is. All rows go to the database in the one submit at the end.
                    appMappa.CampoDestinazione = "P002"
                    ' Read again for each row, but it is the same account for the whole run, so
                    ' all rows share one UserIns.
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    ' InsertOnSubmit only queues the object in myDataContext. Nothing reaches the
                    ' table until the SubmitChanges after the last block, so an exception partway
                    ' through the list writes none of these rows.
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    ' A new instance is required before each block. InsertOnSubmit keeps a
                    ' reference to the object it is given. Reusing the previous instance would
                    ' overwrite the row already queued instead of adding another one.
                    appMappa = New MappaCampi
                    ' Articolo columns mostly use coded names, but the pairing with label fields
                    ' is not a fixed offset. A004 goes to P008 while A003 goes to P003, and A011
                    ' goes as far as P158. Each pair has to be read as written; no numbering rule
                    ' derives one side from the other.
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A004"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P004 and P005 lie between P003 and P006 and get no row here. After a
                    ' rebuild, both label fields have no source column.
                    appMappa.CampoDestinazione = "P008"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdRiga"
                    ' ProdRiga is one of four source tables in this list, with Articolo,
                    ' ProdDettaglio and EstensioneArticolo. It feeds six fields: P002, P006, P009,
                    ' P151, P154 and P164.
                    appMappa.CampoOrigine = "R006"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' R006 goes to P006, but R005 goes to P009 and R003 to P154. ProdRiga columns
                    ' follow no numbering rule toward the label fields either, even though the
                    ' first of these pairs happens to match.
                    appMappa.CampoDestinazione = "P006"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdDettaglio"
                    ' ProdDettaglio feeds six fields: P007, P152, P159, P160, P177 and P178. D002
                    ' is the lowest D column used here, and D003 to D006 and D009 have no row in
                    ' this list.
                    appMappa.CampoOrigine = "D002"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P007"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)
                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A003"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A003 to P003 is the only Articolo pair in this list whose numbers match. The
                    ' neighbouring A004 goes to P008, so a matching number must not be assumed for
                    ' any other row.
                    appMappa.CampoDestinazione = "P003"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdRiga"
                    appMappa.CampoOrigine = "R005"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' R005 lands on P009, right after D002 at P007 and A004 at P008. The stretch
                    ' P006 to P009 therefore mixes three source tables: ProdRiga, ProdDettaglio,
                    ' Articolo, then ProdRiga again.
                    appMappa.CampoDestinazione = "P009"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A008"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A008 to P010 and A010 to P011 are next to each other on the field side but
                    ' skip A009 on the source side. A009 has no row in this list.
                    appMappa.CampoDestinazione = "P010"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A010"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P011"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A044"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P012 is skipped between P011 and P013. A044 opens the stretch P013 to P018,
                    ' whose sources are A044, A012, A046, A047, A118 and A117, taken from
                    ' scattered columns.
                    appMappa.CampoDestinazione = "P013"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A012"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P014"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A046"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P015"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A047"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P016"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A118"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A118 feeds P017 while A117 feeds P018, so the higher column goes to the
                    ' lower field. Swapping the two by mistake would not raise an error, because
                    ' each row is only a pair of strings.
                    appMappa.CampoDestinazione = "P017"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A117"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P018"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A060"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P019 gets no row, so A060 starts at P020. A060 is also unrelated to its
                    ' neighbour A061, which is mapped further down to P025.
                    appMappa.CampoDestinazione = "P020"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A085"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P021"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A101"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' After A085 to P021, P022 and P023 are left without a source, and A101 jumps
                    ' in at P024. A101 is far from A100 and A102, which are placed near the end at
                    ' P180 and P179.
                    appMappa.CampoDestinazione = "P024"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A061"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P025"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A063"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A061 and A063 take P025 and P026 back to back. A062 is not used anywhere in
                    ' this list, so no field receives it.
                    appMappa.CampoDestinazione = "P026"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A080"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P027"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A081"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A080 and A081 fill P027 and P028. The next two blocks give the lower pair,
                    ' A078 and A079, to P029 and P030. Within each pair the order follows the
                    ' column number, but the two pairs are in reverse.
                    appMappa.CampoDestinazione = "P028"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A078"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P029"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A079"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P030"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A064"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P031 to P034 come from two pairs, A064 and A065 and then A068 and A069. The
                    ' pair between them, A066 and A067, is placed later at P037 and P038.
                    appMappa.CampoDestinazione = "P031"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A065"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P032"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A068"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P033"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A069"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P034"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A066"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P035 and P036 get no row, so A066 lands on P037 and A067 on the next field,
                    ' P038.
                    appMappa.CampoDestinazione = "P037"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A067"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P038"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A082"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A082 and A083 feed P039 and P040. A084, next in column number, is placed
                    ' much later at P075.
                    appMappa.CampoDestinazione = "P039"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A083"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P040"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A075"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A075 to P041 stands alone. The three blocks after it move in step: A049,
                    ' A050 and A051 go to P042, P043 and P044, each field being the A number minus
                    ' 7.
                    appMappa.CampoDestinazione = "P041"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A049"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P042"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A050"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P043"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A051"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P044"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A089"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A089, A090 and A091 fill P045, P046 and P047 in step. P048 and P049 are then
                    ' left empty before A052 at P050.
                    appMappa.CampoDestinazione = "P045"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A090"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P046"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A091"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P047"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A052"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A052 to P050 sits just before the A024 run. A053 has no row here, while A054
                    ' and A055 appear later, reversed, at P077 and P076.
                    appMappa.CampoDestinazione = "P050"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    ' Part of a run that moves in step: A024 to A033 fill P051 to P060 one for
                    ' one. Then A113 and A114 take P061 and P062, and A034 resumes at P063. An
                    ' entry moved or removed here does not shift its neighbours, because each pair
                    ' is stored independently.
                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A024"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' Within this run the A number is the field number minus 27. P051 minus 27
                    ' gives A024, and P060 minus 27 gives A033. The offset stops holding at P061,
                    ' where A113 takes over.
                    appMappa.CampoDestinazione = "P051"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A025"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P052"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A026"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P053"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A027"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P054"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A028"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P055"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A029"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P056"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A030"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P057"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A031"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P058"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A032"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P059"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A033"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P060"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A113"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A113 and A114 break into the run here. Because of this, the A034 to A043 run
                    ' that follows is shifted: its field is the A number plus 29, so A034 goes to
                    ' P063 and A043 to P072.
                    appMappa.CampoDestinazione = "P061"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A114"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P062"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A034"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A034 resumes the A0xx sequence. Checking the offset on this row gives 34 +
                    ' 29 = 63, and the last row of the run gives 43 + 29 = 72.
                    appMappa.CampoDestinazione = "P063"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A035"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P064"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A036"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P065"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A037"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P066"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A038"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P067"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A039"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P068"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A040"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P069"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A041"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P070"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A042"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P071"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A043"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' The second run ends here with A043 to P072. P073 and P074 take A115 and
                    ' A116, the next pair of out-of-run columns after A113 and A114.
                    appMappa.CampoDestinazione = "P072"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A115"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P073"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A116"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A115 and A116 are a pair, like A113 and A114 at P061 and P062. Each pair is
                    ' placed right after a run of ten A0xx columns.
                    appMappa.CampoDestinazione = "P074"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A084"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A084 goes to P075, apart from A082 and A083 at P039 and P040. Grouping the
                    ' A08x columns together would change which field each one fills.
                    appMappa.CampoDestinazione = "P075"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A055"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P076"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A054"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A055 feeds P076 and the lower A054 feeds P077, another reversed pair. A053,
                    ' between A052 and A054, is not mapped.
                    appMappa.CampoDestinazione = "P077"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A045"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P078"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A059"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A059 fills P079 and is not near A060 at P020. The next two rows take A097
                    ' and A104 for P080 and P081.
                    appMappa.CampoDestinazione = "P079"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A097"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P080"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A104"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' After A104 at P081, P082 and P083 get no row, and the next block goes to
                    ' P084.
                    appMappa.CampoDestinazione = "P081"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A088"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A088 takes P084, ahead of A086 and A087 at P085 and P086. The three columns
                    ' fill three consecutive fields, but the higher column comes first.
                    appMappa.CampoDestinazione = "P084"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A086"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P085"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A087"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P086"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A056"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A056 fills P087. Its neighbours A054 and A055 sit at P077 and P076, so the
                    ' A05x columns are spread over four separate places in the list.
                    appMappa.CampoDestinazione = "P087"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A107"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P088"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A108"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A107 and A108 feed P088 and P089 in step. The lower A105 then takes P090,
                    ' and A106 has no row here.
                    appMappa.CampoDestinazione = "P089"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A105"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P090"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A109"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P091 is skipped, so A109 lands on P092. The A10x columns are therefore
                    ' spread over P024, P081, P088 to P090, P092, P179 and P180.
                    appMappa.CampoDestinazione = "P092"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A092"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P093"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A093"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A092 and A093 feed P093 and P094, each field being the A number plus 1. A094
                    ' is not mapped.
                    appMappa.CampoDestinazione = "P094"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A120"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A120 takes P095 between A093 and A095. Its field sits close to theirs even
                    ' though its column number is much higher.
                    appMappa.CampoDestinazione = "P095"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A095"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P096"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A077"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A077 fills P097, the last field before a long gap. The next row already goes
                    ' to P150.
                    appMappa.CampoDestinazione = "P097"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    ' Not a coded column: the article key is mapped by its plain column name to
                    ' P150.
                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "ChiaveArticolo"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' Between P097 and P150 no field receives a row, so P098 to P149 have no
                    ' source after a rebuild. The barcode fields P105, P107 and P114 read in
                    ' PreElabora fall in this gap.
                    appMappa.CampoDestinazione = "P150"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    ' ProdRiga and ProdDettaglio both have a column named ID. Only TabellaOrigine
                    ' separates P151 from P152, so the table name must stay correct on both rows.
                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdRiga"
                    appMappa.CampoOrigine = "ID"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P151"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdDettaglio"
                    appMappa.CampoOrigine = "ID"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P153 is not mapped. After ProdDettaglio.ID at P152, the next row is
                    ' ProdRiga.R003 at P154.
                    appMappa.CampoDestinazione = "P152"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdRiga"
                    appMappa.CampoOrigine = "R003"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' R003 is the lowest ProdRiga coded column used. R003, R005 and R006 are the
                    ' only R columns in this list, and they feed P154, P009 and P006.
                    appMappa.CampoDestinazione = "P154"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A011"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A011 is mapped far from its neighbours. A010 feeds P011 and A012 feeds P014,
                    ' while A011 feeds P158.
                    appMappa.CampoDestinazione = "P158"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdDettaglio"
                    appMappa.CampoOrigine = "D007"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P159"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdDettaglio"
                    appMappa.CampoOrigine = "D008"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' D007 and D008 go to P159 and P160 in step. P161 to P163 have no source
                    ' before the second IDProduzione row at P164.
                    appMappa.CampoDestinazione = "P160"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    ' Second mapping of ProdRiga.IDProduzione; the first one fills P002. The two
                    ' rows are independent, so removing either leaves the other label field
                    ' filled.
                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdRiga"
                    appMappa.CampoOrigine = "IDProduzione"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P164"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    ' Another plain column name rather than a coded one, mapped to P172.
                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "ArticoloPadre"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P165 to P171 are not mapped. P171 is one of the fields the barcode code in
                    ' PreElabora reads, and it gets no row here.
                    appMappa.CampoDestinazione = "P172"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdDettaglio"
                    appMappa.CampoOrigine = "D010"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P177"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "ProdDettaglio"
                    appMappa.CampoOrigine = "D011"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' D010 and D011 feed P177 and P178 in step, after P173 to P176 are skipped.
                    ' D009, between D008 and D010, has no row.
                    appMappa.CampoDestinazione = "P178"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A102"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P179"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A100"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A102 goes to P179 and the lower A100 goes to P180, another reversed pair.
                    appMappa.CampoDestinazione = "P180"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A123"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P181 to P183 are skipped, so A123 lands on P184. P185 is skipped again
                    ' before the EstensioneArticolo row at P186.
                    appMappa.CampoDestinazione = "P184"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    ' The only mapping in this list whose source table is EstensioneArticolo.
                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "EstensioneArticolo"
                    appMappa.CampoOrigine = "E004"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P186"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)

                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A124"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' A124 to A128 fill P187 to P191 in step, with the field being the A number
                    ' plus 63: 124 + 63 = 187 and 128 + 63 = 191.
                    appMappa.CampoDestinazione = "P187"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A125"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P188"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A126"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P189"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A127"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    appMappa.CampoDestinazione = "P190"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi
                    appMappa.TabellaOrigine = "Articolo"
                    appMappa.CampoOrigine = "A128"
                    appMappa.TabellaDestinazione = "PrintPDF"
                    ' P191 is the highest field mapped in this list. Fields beyond it get no row
                    ' from this rebuild, including P196 and P197, which the barcode code in
                    ' PreElabora reads.
                    appMappa.CampoDestinazione = "P191"
                    appMappa.UserIns = My.User.Name
                    appMappa.DataIns = dataInserita
                    myDataContext.MappaCampi.InsertOnSubmit(appMappa)


                    appMappa = New MappaCampi

                    ' One submit for all queued inserts. If any single insert fails, the exception
                    ' skips tx.Complete and the scope rolls back the earlier deletes as well. The
                    ' table then still holds the previous mapping, not a partial new one.
                    myDataContext.SubmitChanges()
                    ' Only marks the scope as ready to commit; the commit itself happens when the
                    ' Using ends. Anything placed between this line and End Using would run after
                    ' the decision to commit has been made.
                    tx.Complete()
                End Using

            Catch ex As Exception
                ' Only the exception message is logged, not its type or stack trace, and nothing
                ' is rethrown, so execution continues in the caller as after a successful run.
                ' Because of the rollback, the previous mapping is still in place when this line
                ' runs.
                logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbCrLf & ex.Message)
                ' The context is shared: drop the inserts still queued in it so that a later
                ' submit does not write them.
                For Each inserito As MappaCampi In myDataContext.GetChangeSet().Inserts.OfType(Of MappaCampi)().ToList()
                    ' In LINQ to SQL, DeleteOnSubmit on an object still pending insert cancels
                    ' that insert instead of queueing a DELETE. ToList copies the inserts first,
                    ' so the loop walks a fixed snapshot while each call changes the pending set.
                    ' OfType limits the cleanup to MappaCampi objects, including any queued in the
                    ' shared context before this method ran. Pending inserts of other entity types
                    ' stay queued.
                    myDataContext.MappaCampi.DeleteOnSubmit(inserito)
                Next
            End Try

    End Sub

End Class

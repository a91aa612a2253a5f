' Rebuilds, in one database transaction, every MappaCampi row whose destination table is
' "PrintPDF". It first deletes all existing rows with that destination, then queues a fixed list
' of pairs, each linking a source table and field to a PrintPDF field. Work goes through the
' shared myDataContext, which makes two SubmitChanges calls inside the same TransactionScope: one
' sends the delete, the other sends all the inserts. Each new row is stamped with the current
' user's name and a single timestamp read at the start. Any exception is caught and logged. The
' scope is then left without Complete, so the delete and the inserts are undone together and the
' previous mapping stays in place.
Imports System.Transactions
Imports System.Web

Imports Microsoft.VisualBasic
Imports System.Linq
Imports System.Data.Common
Imports System.Data.SqlClient

Partial Public Class EvdafenBaseUtil
    Implements IBaseUtil


    ''' <summary>
    ''' Takes no input and returns nothing. Because it removes the PrintPDF rows before recreating
    ''' them, repeated calls leave the same end state and do not pile up duplicate mappings. The
    ''' caller learns the outcome only through the database and the log, since failures are caught
    ''' here and not rethrown.
    ''' </summary>
    Private Sub InserisciRecordMappa()
        ' Read once and copied into every row, so all rows written by one run carry an identical
        ' DataIns value.
        Dim adesso As DateTime
        ' This variable is reused, but each block assigns a fresh MappaCampi before filling it.
        ' InsertOnSubmit keeps the reference it receives, so changing the same instance again
        ' would alter a row already queued instead of adding another one.
        Dim nuovaMappa As New MappaCampi
        Try
            ' SubmitChanges enlists in this ambient transaction, so the delete sent first is not
            ' final until Complete is reached. Leaving the Using block any other way, such as
            ' through an exception, disposes the scope uncommitted and rolls back both the delete
            ' and the inserts.
            Using objTran As New TransactionScope()
                ' Now is local time. It is taken inside the scope but before any database work, so
                ' it marks the start of the rebuild rather than the moment of commit.
                adesso = Now
                ' Removes every row that targets PrintPDF, whatever its TabellaOrigine. A mapping
                ' stored earlier but absent from the list below therefore disappears too. If no
                ' rows match, the query is empty and nothing is deleted.
                myDataContext.MappaCampi.DeleteAllOnSubmit(From appMappa In myDataContext.MappaCampi Where appMappa.TabellaDestinazione = "PrintPDF" Select appMappa)
                ' The delete is sent on its own, before any insert is queued, so the old rows are
                ' removed in the database ahead of the new ones within the same transaction.
                myDataContext.SubmitChanges()

                ' Every block below follows one pattern: a new entity, the source table and field,
                ' the constant destination PrintPDF, the target P-field, then the audit fields and
                ' InsertOnSubmit. Nothing reaches the database until the SubmitChanges near the
                ' end.
                nuovaMappa.TabellaOrigine = "Articolo"
                ' ChiaveArticolo is the only Articolo source not written as an A-code. It goes to
                ' P087, which lies outside the P-ranges filled by the numbered Articolo fields
                ' further down.
                nuovaMappa.CampoOrigine = "ChiaveArticolo"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P087"

                ' My.User.Name is read again for each row but does not change during the call. All
                ' rows therefore share one user value, together with the shared timestamp.
                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                ' This only queues the entity in the context's change set and runs no SQL yet. A
                ' query against the database will not see these rows until the final SubmitChanges
                ' inside this transaction sends them.
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                ' The low P-fields come from production data: ProdRiga.IDProduzione goes to P001
                ' and ProdRiga.ID to P002. The source is identified by the pair of table and
                ' field, not by the field alone, because the name ID appears under two tables.
                nuovaMappa.TabellaOrigine = "ProdRiga"
                nuovaMappa.CampoOrigine = "IDProduzione"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P001"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "ProdRiga"
                nuovaMappa.CampoOrigine = "ID"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P002"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                ' ProdDettaglio is the source of this single row only. Every other row in the
                ' method takes its value from ProdRiga or Articolo.
                nuovaMappa.TabellaOrigine = "ProdDettaglio"
                nuovaMappa.CampoOrigine = "ID"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P003"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                ' The R-fields of ProdRiga start at P004. Here R002 maps to P004 and the next
                ' block maps R003 to P005, a step of 2 (2 + 2 = 4, 3 + 2 = 5).
                nuovaMappa.TabellaOrigine = "ProdRiga"
                nuovaMappa.CampoOrigine = "R002"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P004"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "ProdRiga"
                nuovaMappa.CampoOrigine = "R003"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P005"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                ' R006 lands on P006, breaking the step of 2 used by R002 and R003, so a P-number
                ' cannot be derived from an R-number.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "ProdRiga"
                nuovaMappa.CampoOrigine = "R006"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P006"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                nuovaMappa = New MappaCampi
                ' R004 is mapped after R006 and to P026, far from the other R-fields. Code that
                ' looks up the source of a PrintPDF field must use the stored CampoDestinazione,
                ' not a computed position.
                nuovaMappa.TabellaOrigine = "ProdRiga"
                nuovaMappa.CampoOrigine = "R004"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P026"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                nuovaMappa = New MappaCampi
                ' From here the Articolo A-codes map with a fixed offset of 29. A001 goes to P030
                ' (1 + 29 = 30), and the run continues one by one up to A037, which goes to P066
                ' (37 + 29 = 66), for 37 consecutive rows.
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A001"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P030"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A002"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P031"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A003"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P032"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A004"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P033"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A005"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P034"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A006"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P035"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A007"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P036"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A008"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P037"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A009"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P038"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A010"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P039"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A011"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P040"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                ' No two rows in this method share a CampoDestinazione, so each PrintPDF field
                ' gets one source. When adding a row, check that its P-number is not already used
                ' here. For example, P027 and P087 fall outside the offset runs but are both
                ' taken.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A012"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P041"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A013"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P042"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A014"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P043"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A015"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P044"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A016"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P045"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A017"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P046"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A018"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P047"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A019"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P048"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                ' The offset still holds mid-run: A020 gives 20 + 29 = 49, matching the P049 set
                ' in this block.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A020"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P049"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A021"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P050"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A022"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P051"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A023"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P052"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A024"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P053"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A025"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P054"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A026"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P055"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A027"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P056"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A028"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P057"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A029"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P058"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A030"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P059"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A031"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P060"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A032"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P061"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                ' A033 to A037 close the first Articolo run, filling P062 to P066. P066 is the
                ' last destination of this run before the list skips A038.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A033"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P062"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A034"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P063"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A035"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P064"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A036"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P065"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A037"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P066"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                ' The list goes from A037 straight to A039, so no row has A038 as its source and
                ' P067 receives nothing from this method. The offset of 29 resumes unchanged: 39 +
                ' 29 = 68.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A039"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P068"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A040"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P069"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A041"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P070"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A042"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P071"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A043"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P072"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A044"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P073"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A045"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P074"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A046"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P075"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A047"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P076"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A048"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P077"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A049"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P078"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                ' The second run keeps the same offset: A050 gives 50 + 29 = 79.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A050"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P079"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A051"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P080"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A052"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P081"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A053"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P082"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A054"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P083"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                ' A055 to P084 (55 + 29 = 84) is the last row that follows the offset of 29. The
                ' rows after it are placed individually.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A055"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P084"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                ' A056 breaks the sequence and goes down to P027, next to P026 used by ProdRiga
                ' R004. The offset would have given P085 (56 + 29 = 85).
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A056"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P027"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                ' A057 and A058 take P085 and P086, the slots the offset would have given A056 and
                ' A057, so here the difference is 28 (57 + 28 = 85, 58 + 28 = 86).
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A057"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P085"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A058"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P086"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                ' A059 jumps to P095. P087 is already taken by ChiaveArticolo and P088 to P094 get
                ' no source from this method. From this row the difference is 36 (59 + 36 = 95).
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A059"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P095"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                ' A060 onward keeps the step of 36 one by one, so A060 to A068 fill P096 to P104
                ' in order.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A060"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P096"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A061"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P097"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A062"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P098"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A063"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P099"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A064"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P100"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A065"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P101"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A066"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P102"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A067"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P103"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)

                ' Last mapping of the list: A068 goes to P104 (68 + 36 = 104). This closes a block
                ' of ten rows, A059 to A068, all with the step of 36.
                nuovaMappa = New MappaCampi
                nuovaMappa.TabellaOrigine = "Articolo"
                nuovaMappa.CampoOrigine = "A068"
                nuovaMappa.TabellaDestinazione = "PrintPDF"
                nuovaMappa.CampoDestinazione = "P104"

                nuovaMappa.UserIns = My.User.Name
                nuovaMappa.DataIns = adesso
                myDataContext.MappaCampi.InsertOnSubmit(nuovaMappa)


                nuovaMappa = New MappaCampi
                ' Sends every queued insert in one call. It still runs inside the scope, so if it
                ' throws, control jumps to the Catch before Complete and the delete sent earlier
                ' is rolled back as well.
                myDataContext.SubmitChanges()

                ' Marks the scope as successful. The commit itself happens when the Using block
                ' disposes the scope, and this line is reached only if both SubmitChanges calls
                ' returned without error.
                objTran.Complete()
            End Using
        Catch ex As Exception
            ' Only the exception message is logged, and nothing is rethrown, so the caller
            ' continues as if the call had succeeded. Nothing here discards the entities already
            ' queued on the shared myDataContext, so a later SubmitChanges on that context may try
            ' to send them again.
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" + vbCrLf + ex.Message)
        End Try
    End Sub
End Class

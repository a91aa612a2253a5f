Imports System.Net.Mail
Imports Pelvonix.Produzione.BO
Imports ICSharpCode.SharpZipLib.Zip
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Imports System.Transactions

Partial Public Class PelvonixBaseUtil
    Implements IBaseUtil

    ''' <summary>
    ''' Rebuilds every field mapping for the "PrintPDF" destination in one transaction: the old rows
    ''' are deleted and the full set is inserted again. Mappings for any other destination are left
    ''' alone. All rows written here have destination "PrintPDF", so each run ends with the same set
    ''' of 117 rows, with only the user and timestamp changed. If anything fails, the table keeps
    ''' the mappings it had before the call.
    ''' </summary>
    Private Sub InserisciRecordMappa()
        ' This one variable is reused for every row. Each block must assign a new instance before
        ' setting fields. Otherwise the assignments would change the row already queued for insert
        ' instead of adding another one.
        Dim m As New MappaCampi

        ' The Catch sits outside the Using block, so by the time the logger runs, the scope has
        ' already been disposed and any rollback is finished. The log write itself is therefore
        ' not part of the transaction. The context is a shared field of the class, and
        ' SubmitChanges sends every change pending on it, not only the ones queued here. Any
        ' change another method left pending on myDataContext before this call is written inside
        ' this scope, and is committed or rolled back together with the rebuild. After an earlier
        ' run of this routine, the delete step removes its 117 rows with one DELETE statement per
        ' loaded row.
        Try
            ' The delete and the inserts are committed together only if scope.Complete is reached.
            ' An exception before that point rolls back the deletion as well, because the data
            ' context's connection joins the ambient transaction. The parameterless scope uses the
            ' default timeout and serializable isolation, so the whole rebuild must finish within
            ' that timeout.
            Using scope As New TransactionScope
                ' The time is read once so that every row of this run carries the same DataIns
                ' value. That makes the rows of one rebuild recognisable as a set.
                Dim dt = Now

                ' The filter on "PrintPDF" limits the deletion to this layout. Rows mapped to
                ' other destination tables survive the rebuild.
                myDataContext.MappaCampi.DeleteAllOnSubmit(From appMappa In myDataContext.MappaCampi Where appMappa.TabellaDestinazione = "PrintPDF" Select appMappa)
                ' The deletion is sent on its own, before any insert is queued. This way the old
                ' rows are gone from the table before new rows with the same destination names
                ' arrive, whatever order a single submit would use. The statement still runs
                ' inside the scope, so it is undone if a later step fails.
                myDataContext.SubmitChanges()

                ' The first nine rows fill P120 to P128. These numbers lie above the article range
                ' P001 to P108, so they never share a destination name with an article field. Each
                ' destination field name appears only once in the whole set, except that one
                ' source field feeds two destinations (see A001 below).
                m.TabellaOrigine = "ProdDettaglio"
                ' Field names are plain strings, so the compiler does not check them against the
                ' source tables, and it accepts a misspelt name without complaint. ProdDettaglio
                ' supplies three rows in this set: D004 here, ID for P127 and IDProduzioneRiga for
                ' P128. Across the whole set the sources split into 3 rows from ProdDettaglio, 5
                ' from ProdRiga and 109 from Articolo, which adds up to 117.
                m.CampoOrigine = "D004"
                ' The destination must be the same text as the one in the delete filter. The next
                ' run's delete would not remove a row written here with any other destination.
                ' Every later run would then add one more copy of that row next to the copies
                ' already there.
                m.TabellaDestinazione = "PrintPDF"
                ' P120 is the first row in queue order. Destinations are queued as P120 to P128,
                ' then P001, then P131, then P002 onward. Queue order therefore does not follow
                ' the numbering of the destination names.
                m.CampoDestinazione = "P120"
                ' My.User.Name gives the name of the user running the program. In Windows Forms
                ' this is the Windows login name. Every row of one run gets the same value.
                m.UserIns = My.User.Name
                ' Now gives the local date and time of the machine, not UTC. Because dt was read
                ' before the delete was sent, DataIns records when the rebuild started, not when
                ' this insert reached the database. The difference is at least as long as the
                ' delete took.
                m.DataIns = dt
                ' InsertOnSubmit only queues the row. Nothing reaches the database until the
                ' SubmitChanges at the end of the method.
                myDataContext.MappaCampi.InsertOnSubmit(m)


                ' A fresh instance is required here. Setting fields on the previous one would
                ' overwrite the row just queued.
                m = New MappaCampi
                ' P121 sits among the production-order destinations but takes its value from the
                ' article table, field A116.
                m.TabellaOrigine = "Articolo"
                ' A116 lies above A108, the highest article field in the numbered run below, so no
                ' P116 row is written for it. Its only destination is P121. This block is queue
                ' position 2.
                m.CampoOrigine = "A116"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P121"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                ' ProdRiga supplies five consecutive destinations, P122 to P126, from R001,
                ' IDProduzione, R004, R005 and R008. This routine writes no row for R002, R003,
                ' R006 or R007, so none of those fields has a PrintPDF destination after it runs.
                ' This first ProdRiga row is queue position 3.
                m = New MappaCampi
                m.TabellaOrigine = "ProdRiga"
                m.CampoOrigine = "R001"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P122"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "ProdRiga"
                ' Unlike the other ProdRiga sources, this one is not an R-numbered field. It is
                ' stored with exactly this spelling and case. This block is queue position 4.
                m.CampoOrigine = "IDProduzione"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P123"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "ProdRiga"
                ' The source digits jump from R001 to R004, while the destinations stay
                ' consecutive at P124. So the digits of a ProdRiga source say nothing about its
                ' destination number. This block is queue position 5.
                m.CampoOrigine = "R004"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P124"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "ProdRiga"
                ' R005 and R004 sit on adjacent destinations, and nothing here checks the pairing
                ' of source and destination. Swapping the two destination names would swap the
                ' mappings without raising any error. This block is queue position 6.
                m.CampoOrigine = "R005"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P125"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "ProdRiga"
                ' R008 is the last ProdRiga source, at queue position 7. The next two rows come
                ' from ProdDettaglio again, so the three ProdDettaglio rows are not queued
                ' together: P120 comes first, then P127 and P128.
                m.CampoOrigine = "R008"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P126"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "ProdDettaglio"
                ' ID is stored as written, without a table prefix. Only the TabellaOrigine value
                ' in the same row tells it apart from a column of the same name in another table.
                ' This block is queue position 8.
                m.CampoOrigine = "ID"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P127"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "ProdDettaglio"
                ' IDProduzioneRiga closes the first block at queue position 9. The nine rows use
                ' P120 to P128, each number exactly once and with no gap.
                m.CampoOrigine = "IDProduzioneRiga"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P128"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                ' A001 is mapped twice: here to P001 and just below to P131. A lookup by
                ' destination field finds one row, but a lookup by source field A001 finds two.
                ' Code that reads this map by source must allow for that.
                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' This is queue position 10 and the first row of the article run. Here the source
                ' and destination digits match, 001 and 001, as they do for every article row that
                ' follows except the second A001 row and the A116 row above.
                m.CampoOrigine = "A001"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P001"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                ' The second destination for A001 is P131, outside both the article range and the
                ' P120 to P128 block.
                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' This is queue position 11. The two A001 rows share TabellaOrigine, CampoOrigine,
                ' UserIns and DataIns. CampoDestinazione is the only column that tells them apart.
                m.CampoOrigine = "A001"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P131"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                ' From here on, article field Annn goes to label field Pnnn with the same number,
                ' running up to A108 and P108. A new article field needs its own block, with a
                ' fresh instance and a destination name not yet used.
                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' From A002 to A028, each article field sits at queue position n plus 10. For
                ' example, A002 is row 12 and A028 is row 38. The digits are zero-padded to three
                ' places, so every source name and every destination name in this run is four
                ' characters long.
                m.CampoOrigine = "A002"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P002"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A003"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P003"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A004"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P004"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A005"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P005"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A006"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P006"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A007"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P007"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A008"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P008"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A009"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P009"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' Zero padding keeps text order equal to number order. As strings, "P009" sorts
                ' before "P010", while unpadded "P9" would sort after "P10". A010 is queue
                ' position 20, which is 10 plus 10.
                m.CampoOrigine = "A010"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P010"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A011"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P011"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A012"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P012"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A013"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P013"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A014"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P014"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A015"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P015"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A016"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P016"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A017"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P017"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A018"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P018"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A019"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P019"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A020 is queue position 30, following the n plus 10 rule that holds before the
                ' gap.
                m.CampoOrigine = "A020"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P020"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A021"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P021"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A022"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P022"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A023"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P023"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A024"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P024"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A025"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P025"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A026"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P026"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A027"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P027"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A028 is queue position 38, the last row before the gap. Every position up to
                ' here follows n plus 10.
                m.CampoOrigine = "A028"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P028"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                ' The numbering goes from A028/P028 straight to A030/P030. No row is written for
                ' A029 or P029, so a lookup for P029 finds no mapping after this routine runs.
                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' From A030 on, each article field sits at queue position n plus 9, one less than
                ' before, because A029 has no row. For example, A030 is row 39 and A108 is row
                ' 117.
                m.CampoOrigine = "A030"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P030"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A031"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P031"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A032"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P032"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A033"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P033"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A034"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P034"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A035"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P035"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A036"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P036"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A037"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P037"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A038"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P038"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A039"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P039"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A040 is queue position 49. From A030 to A108 the run is unbroken: 79 consecutive
                ' numbers, 30 to 108, each with exactly one row.
                m.CampoOrigine = "A040"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P040"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A041"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P041"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A042"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P042"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A043"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P043"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A044"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P044"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A045"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P045"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A046"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P046"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A047"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P047"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A048"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P048"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A049"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P049"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A050 is queue position 59. From A002 to A050 the run holds 48 rows: 49 numbers
                ' minus the missing A029.
                m.CampoOrigine = "A050"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P050"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A051"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P051"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A052"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P052"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A053"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P053"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A054"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P054"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A055"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P055"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A056"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P056"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A057"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P057"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A058"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P058"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A059"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P059"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A060 is queue position 69, still following n plus 9.
                m.CampoOrigine = "A060"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P060"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A061"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P061"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A062"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P062"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A063"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P063"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A064"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P064"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A065"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P065"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A066"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P066"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A067"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P067"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A068"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P068"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A069"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P069"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A070 is queue position 79. Any block inserted or removed between A030 and here
                ' would shift this position and break the n plus 9 check.
                m.CampoOrigine = "A070"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P070"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A071"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P071"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A072"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P072"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A073"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P073"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A074"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P074"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A075"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P075"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A076"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P076"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A077"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P077"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A078"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P078"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A079"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P079"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A080 is queue position 89. The blank lines between some blocks have no effect on
                ' order or content.
                m.CampoOrigine = "A080"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P080"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A081"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P081"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A082"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P082"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A083"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P083"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A084"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P084"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A085"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P085"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A086"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P086"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A087"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P087"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A088"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P088"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A089"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P089"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A090 is queue position 99, so 18 article rows remain after this one: A091 to
                ' A108.
                m.CampoOrigine = "A090"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P090"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A091"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P091"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A092"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P092"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A093"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P093"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A094"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P094"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A095"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P095"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A096"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P096"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A097"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P097"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A098"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P098"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A099"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P099"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A100 is the first three-digit article number. The three-digit padding gives it
                ' the same width as A099, and as text "A099" still sorts before "A100". This block
                ' is queue position 109.
                m.CampoOrigine = "A100"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P100"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A101"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P101"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A102"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P102"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)


                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A103"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P103"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A104"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P104"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A105"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P105"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A106"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P106"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                m.CampoOrigine = "A107"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P107"
                m.UserIns = My.User.Name
                m.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                m.TabellaOrigine = "Articolo"
                ' A108 is the last queued row, at position 117, and the highest article field
                ' mapped in the numbered run. No row is written for A109 to A115, and A116 appears
                ' only in the P121 block near the top.
                m.CampoOrigine = "A108"
                m.TabellaDestinazione = "PrintPDF"
                m.CampoDestinazione = "P108"
                m.UserIns = My.User.Name
                m.DataIns = dt
                ' After this call, 117 objects are pending in the context as inserts. The submit
                ' below sends them as one INSERT statement per object, inside the same scope as
                ' the earlier deletes.
                myDataContext.MappaCampi.InsertOnSubmit(m)

                m = New MappaCampi
                ' This single submit sends all 117 queued inserts: 9 for P120 to P128, 107 for
                ' P001 to P108 without P029, and 1 for P131. A failure on any of them raises an
                ' exception before Complete is called, so none of the new rows and none of the
                ' deletions are kept.
                myDataContext.SubmitChanges()
                ' Complete only marks the scope as successful. The commit happens when the Using
                ' block disposes the scope. An exception raised at that point is still caught
                ' below, and the earlier deletion is rolled back with the inserts.
                scope.Complete()
            End Using
        Catch ex As Exception
            ' The exception is logged and not rethrown, so the caller carries on as if the call
            ' had succeeded. Only the message text is written; the exception type and any inner
            ' exception are not included.
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbCrLf & ex.Message)
        End Try
    End Sub

End Class

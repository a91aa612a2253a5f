' Builds the two SQL commands that count PrintPDF rows for one production run, grouped by line,
' kit and module, for the export to the management system. init first finds which PrintPDF columns
' hold the line, module and production ID by matching their base-language translations in
' TraduzioneCampo against configured labels. It then writes those column names straight into the
' SQL text. Whether cKit is empty decides between a fixed-column query and two kit-aware queries.
' The results go into cmdNoKit and cmdKit with typed parameters but no values, so callers must
' assign plant and production IDs before running them.
Imports System.Data.Linq.SqlClient
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Linq
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Transactions

Partial Public Class PrintManager
    Implements IPrintAction


#Region " Classi per export gestionale"

    Partial Private Class EsportaGestionale

        ''' <summary>
        ''' Must run after mydataContext and cKit are set, because both are read here and cKit
        ''' chooses which SQL is built.
        ''' </summary>
        Private Sub init()
            ' Narrows the translation rows to the PrintPDF table once; the three lookups below
            ' reuse this query.
            Dim appCampos = (From appCampo In mydataContext.TraduzioneCampo Where appCampo.Tabella = "PrintPDF" Select [appCampo])

            ' Looks up the column name (Campo) whose base-language translation equals the
            ' configured line label. FirstOrDefault returns Nothing if no row matches and the
            ' first match if several do.
            Dim cLinea As String = (From appcampo In appCampos Where appcampo.Lingua = stickerManager.Manager.CFGManager.LinguaBase _
                        And appcampo.Traduzione = stickerManager.Manager.CFGManager.lblLinea Select appcampo.Campo).FirstOrDefault

            Dim cModulo As String = (From appcampo In appCampos Where appcampo.Lingua = stickerManager.Manager.CFGManager.LinguaBase _
                        And appcampo.Traduzione = stickerManager.Manager.CFGManager.lblModulo Select appcampo.Campo).FirstOrDefault

            Dim cProduzione As String = (From appcampo In appCampos Where appcampo.Lingua = stickerManager.Manager.CFGManager.LinguaBase _
             And appcampo.Traduzione = stickerManager.Manager.CFGManager.lblIDProduzione Select appcampo.Campo).FirstOrDefault

            ' An empty cKit means no kit column is known, so module and kit codes cannot be
            ' matched through a kit.
            If cKit = "" Then

                ' Uses the fixed columns P044 (line), P040 (module) and P045 (production ID) and
                ' returns empty strings for Kit and CodiceKit. Each group's count(1) becomes Qta.
                cmdNoKit = New SqlCommand("SELECT P044 as Linea, '' as Kit, GestioneLineeProd.stampaSchemi as StampaSchemi, '' as CodiceKit, GestionaleModuli.CodiceSemplice as ModuloSemplice, GestionaleModuli.CodiceConKit as ModuloConSchema, count(1) as Qta   FROM PrintPDF LEFT JOIN GestioneLineeProd ON PrintPDF.P044=GestioneLineeProd.Linea AND GestioneLineeProd.Stabilimento=@IDStabilimentoLin   LEFT JOIN ModuliPDF ON PrintPDF.P040=ModuliPDF.Modulo LEFT JOIN GestionaleModuli ON ModuliPDF.ID=GestionaleModuli.IDModulo AND GestionaleModuli.IDStabilimento=@IDStabilimentoMod   WHERE P045 = @IDProduzione GROUP BY P044, GestioneLineeProd.stampaSchemi, GestionaleModuli.CodiceSemplice, GestionaleModuli.CodiceConKit")
                cmdNoKit.Parameters.Add(New SqlParameter("@IDStabilimentoLin", SqlDbType.NVarChar, 50))
                cmdNoKit.Parameters.Add(New SqlParameter("@IDStabilimentoMod", SqlDbType.NVarChar, 50))
                cmdNoKit.Parameters.Add(New SqlParameter("@IDProduzione", SqlDbType.Int))

                ' Returns only the line value of rows whose production column is null, without
                ' grouping or joins.
                cmdKit = New SqlCommand("SELECT " & cLinea & " as Linea " & _
                                        " FROM PrintPDF " & _
                                        " WHERE " & cProduzione & " is null ")
                cmdKit.Parameters.Add(New SqlParameter("@IDStabilimentoLin", SqlDbType.NVarChar, 50))
                cmdKit.Parameters.Add(New SqlParameter("@IDStabilimentoMod", SqlDbType.NVarChar, 50))
                cmdKit.Parameters.Add(New SqlParameter("@IDStabilimentoKit", SqlDbType.NVarChar, 50))
                cmdKit.Parameters.Add(New SqlParameter("@IDProduzione", SqlDbType.Int))
            Else

                ' Matches the kit cell against GestionaleKit.CodiceKitCliente using only the text
                ' before the first CR-LF. For example, "K12" + CR-LF + "desc" matches "K12", and a
                ' cell with no CR-LF matches as a whole. Keeps only rows where P096 is null or
                ' empty.
                cmdNoKit = New SqlCommand("SELECT " & cLinea & " as Linea, " & cKit & " as Kit, GestioneLineeProd.stampaSchemi as StampaSchemi, GestionaleKit.CodiceKit as CodiceKit, GestionaleModuli.CodiceSemplice as ModuloSemplice, GestionaleModuli.CodiceConKit as ModuloConSchema, count(1) as Qta " & _
                                    " FROM PrintPDF LEFT JOIN GestioneLineeProd ON PrintPDF." & cLinea & "=GestioneLineeProd.Linea AND GestioneLineeProd.Stabilimento=@IDStabilimentoLin  LEFT JOIN GestionaleKit ON CASE WHEN (charindex('" & vbCrLf & "',PrintPDF." & cKit & ")>0) then substring(PrintPDF." & cKit & ", 1,charindex('" & vbCrLf & "',PrintPDF." & cKit & ")-1) else PrintPDF." & cKit & " END=GestionaleKit.CodiceKitCliente AND GestionaleKit.IDStabilimento=@IDStabilimentoKit  LEFT JOIN ModuliPDF ON PrintPDF." & cModulo & "=ModuliPDF.Modulo  LEFT JOIN GestionaleModuli ON ModuliPDF.ID=GestionaleModuli.IDModulo AND GestionaleModuli.IDStabilimento=@IDStabilimentoMod " & _
                                    " WHERE " & cProduzione & " = @IDProduzione AND (P096 is null or P096='') GROUP BY " & cLinea & ", " & cKit & ", GestioneLineeProd.stampaSchemi, GestionaleKit.CodiceKit, GestionaleModuli.CodiceSemplice, GestionaleModuli.CodiceConKit")
                cmdNoKit.Parameters.Add(New SqlParameter("@IDStabilimentoLin", SqlDbType.NVarChar, 50))
                cmdNoKit.Parameters.Add(New SqlParameter("@IDStabilimentoMod", SqlDbType.NVarChar, 50))
                cmdNoKit.Parameters.Add(New SqlParameter("@IDStabilimentoKit", SqlDbType.NVarChar, 50))
                cmdNoKit.Parameters.Add(New SqlParameter("@IDProduzione", SqlDbType.Int))

                ' Has the same joins and grouping as cmdNoKit, but keeps only rows where P096 is
                ' non-empty. Between them, the two commands split the run's rows by P096.
                cmdKit = New SqlCommand("SELECT " & cLinea & " as Linea, " & cKit & " as Kit, GestioneLineeProd.stampaSchemi as StampaSchemi, GestionaleKit.CodiceKit as CodiceKit, GestionaleModuli.CodiceSemplice as ModuloSemplice, GestionaleModuli.CodiceConKit as ModuloConSchema, count(1) as Qta  " & _
                                    " FROM PrintPDF LEFT JOIN GestioneLineeProd ON PrintPDF." & cLinea & "=GestioneLineeProd.Linea AND GestioneLineeProd.Stabilimento=@IDStabilimentoLin  LEFT JOIN GestionaleKit ON CASE WHEN (charindex('" & vbCrLf & "',PrintPDF." & cKit & ")>0) then substring(PrintPDF." & cKit & ", 1,charindex('" & vbCrLf & "',PrintPDF." & cKit & ")-1) else PrintPDF." & cKit & " END=GestionaleKit.CodiceKitCliente AND GestionaleKit.IDStabilimento=@IDStabilimentoKit  LEFT JOIN ModuliPDF ON PrintPDF." & cModulo & "=ModuliPDF.Modulo  LEFT JOIN GestionaleModuli ON ModuliPDF.ID=GestionaleModuli.IDModulo AND GestionaleModuli.IDStabilimento=@IDStabilimentoMod " & _
                                    " WHERE " & cProduzione & " = @IDProduzione AND ((NOT P096 is null) AND P096<>'') GROUP BY " & cLinea & ", " & cKit & ", GestioneLineeProd.stampaSchemi, GestionaleKit.CodiceKit, GestionaleModuli.CodiceSemplice, GestionaleModuli.CodiceConKit")
                cmdKit.Parameters.Add(New SqlParameter("@IDStabilimentoLin", SqlDbType.NVarChar, 50))
                cmdKit.Parameters.Add(New SqlParameter("@IDStabilimentoMod", SqlDbType.NVarChar, 50))
                cmdKit.Parameters.Add(New SqlParameter("@IDStabilimentoKit", SqlDbType.NVarChar, 50))
                cmdKit.Parameters.Add(New SqlParameter("@IDProduzione", SqlDbType.Int))

            End If
        End Sub

    End Class


#End Region

    ''' <summary>
    ''' No values are given, so the members are numbered 0 to 3 in declaration order.
    ''' </summary>
    Private Enum TipoFile
        Modulo
        Allegato
        Avviso
        Altro
    End Enum

End Class

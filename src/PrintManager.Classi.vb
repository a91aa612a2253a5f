' Holds PrintManager's data classes and the EsportaGestionale exporter, which writes one
' fixed-layout text order file per plant, year and week. Inizializza opens the file in the plant's
' folder and writes the *TT* and *DD* header lines. InserisciProduzione adds one *RO* line per row
' returned by the non-kit and kit queries for a production, and Salva writes the *CC* trailer and
' closes the file. The Inizializzato flag sets the call order: InserisciProduzione and Salva throw
' until Inizializza succeeds, and Salva clears the flag again. intRigheConModulo counts written
' lines, and Salva uses it to decide whether the file is kept.
Imports stickerManager.Logic
Imports stickerManager.Logic.Configuration
Imports stickerManager.Manager
Imports System.IO
Imports stickerManager.BusinessObjects
Imports System.Transactions
Imports System.Data.Common
Imports log4net

Imports System.Web

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Data.SqlClient

Partial Public Class PrintManager
    Implements IPrintAction

    ''' <summary>
    ''' Plain record of the IDs and text fields of one production element; neither constructor
    ''' leaves a field Nothing.
    ''' </summary>
    Public Class ProduzioniInStampa
        Public IDProd As Decimal
        Public IDElemento As Decimal
        Public Sequenza As Decimal
        Public Linea As String
        Public PNC As String
        Public Scatto As String
        Public Anno As String
        Public Settimana As String
        Public Matricola As String

        Sub New()
            IDProd = 0
            IDElemento = 0
            Sequenza = 0
            Linea = ""
            PNC = ""
            Scatto = ""
            Anno = ""
            Settimana = ""
            Matricola = ""
        End Sub

        ''' <summary>
        ''' A Nothing nullable ID becomes -1, so -1 marks a missing value, unlike the 0 set by the
        ''' parameterless constructor. Nothing strings become empty strings, so callers can
        ''' concatenate or compare fields without null checks.
        ''' </summary>
        Sub New(ByVal appIDProd As Nullable(Of Decimal), ByVal appIDElemento As Nullable(Of Decimal), ByVal appSequenza As Nullable(Of Decimal), ByVal strLinea As String, ByVal strPNC As String, ByVal strScatto As String, ByVal strAnno As String, ByVal strSettimana As String, ByVal strMatricola As String)
            If Not appIDProd.HasValue Then
                IDProd = -1
            Else
                IDProd = appIDProd.Value
            End If
            If Not appIDElemento.HasValue Then
                IDElemento = -1
            Else
                IDElemento = appIDElemento.Value
            End If
            If Not appSequenza.HasValue Then
                Sequenza = -1
            Else
                Sequenza = appSequenza.Value
            End If
            If strLinea Is Nothing Then
                Linea = ""
            Else
                Linea = strLinea
            End If
            If strPNC Is Nothing Then
                PNC = ""
            Else
                PNC = strPNC
            End If
            If strScatto Is Nothing Then
                Scatto = ""
            Else
                Scatto = strScatto
            End If
            If strAnno Is Nothing Then
                Anno = ""
            Else
                Anno = strAnno
            End If
            If strSettimana Is Nothing Then
                Settimana = ""
            Else
                Settimana = strSettimana
            End If
            If strMatricola Is Nothing Then
                Matricola = ""
            Else
                Matricola = strMatricola
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Read-only description of a file: its type, supplier and attachment count, set once in the
    ''' constructor; a Nothing supplier is stored as an empty string.
    ''' </summary>
    Private Class FileDaInserire
        Private mTipoFile As TipoFile
        Private mFornitore As String
        Private mQtaAllegati As Integer

        Public ReadOnly Property Tipo() As TipoFile
            Get
                Return mTipoFile
            End Get
        End Property

        Public ReadOnly Property Fornitore() As String
            Get
                Return mFornitore
            End Get
        End Property

        Public ReadOnly Property QtaAllegati() As Integer
            Get
                Return mQtaAllegati
            End Get
        End Property

        ''' <summary>
        ''' The pass of creaPDF this file goes into: one output set per number of attachments, so it
        ''' is the attachment count (creaPDF keeps in a pass only the files whose QtaAllegati equals it).
        ''' </summary>
        Public ReadOnly Property ordine() As Integer
            Get
                Return mQtaAllegati
            End Get
        End Property

        Sub New(ByVal appTipoFile As TipoFile, ByVal appFornitore As String, ByVal intQtaAllegati As Integer)
            mTipoFile = appTipoFile
            If appFornitore Is Nothing Then
                mFornitore = ""
            Else
                mFornitore = appFornitore
            End If
            mQtaAllegati = intQtaAllegati
        End Sub
    End Class

    ''' <summary>
    ''' Holder of a module field, line, kit and a Long total, all set by the constructor.
    ''' </summary>
    Private Class ElementiperGestionale
        Public Campomoduli As String
        Public Linea As String
        Public Kit As String
        Public lngTot As Long

        Sub New(ByVal mCampiModuli As String, ByVal mstrLinea As String, ByVal mstrKit As String, ByVal mlngTot As Long)
            Campomoduli = mCampiModuli
            Linea = mstrLinea
            Kit = mstrKit
            lngTot = mlngTot
        End Sub
    End Class

    ''' <summary>
    ''' Mutable group of values kept next to a PrintPDF; IDUtente starts at 0 and the string fields
    ''' start as Nothing.
    ''' </summary>
    Private Class prodStampa
        Public produzione As PrintPDF
        Public IDUtente As Integer = 0
        Public IDProduzione As String
        Public Stabilimento As String
        Public Linea As String
        Public Anno As String
        Public Settimana As String
        Public Formato As String
        Public Modulo As String
        Public articolo As String
    End Class

    Partial Private Class EsportaGestionale

        Private cmdNoKit, cmdKit As DbCommand
        Private cKit As String
        ''' <summary>
        ''' True only between a successful Inizializza and the next Salva; InserisciProduzione and
        ''' Salva throw segnalazione027 while it is False.
        ''' </summary>
        Private Inizializzato As Boolean
        Private mTestata As ProdTestataInvio
        Private mIdUtente As Integer
        Private mStabilimento As GestionaleStabilimento
        ''' <summary>
        ''' File name without the folder. Its first 14 characters end every *RO* line. The name is
        ''' at least 19 characters long (a prefix of 9 or more characters, an underscore and
        ''' .SARA.txt), so Substring(0, 14) stays inside it.
        ''' </summary>
        Private strFileStandard As String
        Private FileStandard As StreamWriter
        Private strPrefissoFile As String
        Private mydataContext As New stickerDBDataContext
        ''' <summary>
        ''' Lines counted as carrying a module; if it is still 0 at Salva, the file is deleted.
        ''' </summary>
        Private intRigheConModulo As Integer

        ''' <summary>
        ''' Keeps the header that every later production must match. The exporter is not ready for
        ''' InserisciProduzione until Inizializza sets Inizializzato.
        ''' </summary>
        Sub New(ByVal Testata As ProdTestataInvio, ByVal strKit As String)

            mTestata = Testata

            mIdUtente = 0
            Inizializzato = False

            cKit = strKit

            intRigheConModulo = 0

            init()

        End Sub
        ''' <summary>
        ''' Same as the first constructor but records a user ID; intRigheConModulo keeps its default
        ''' of 0.
        ''' </summary>
        Sub New(ByVal Testata As ProdTestataInvio, ByVal strKit As String, ByVal IDUtente As Integer)

            mTestata = Testata

            mIdUtente = IDUtente
            Inizializzato = False

            cKit = strKit

            init()
        End Sub

        Public Sub InserisciProduzione(ByVal appTestata As ProdTestataInvio)
            ' A production from another plant, year or week is refused with segnalazione030,
            ' because one file holds a single plant and week.
            If (appTestata.IDStabilimento = mTestata.IDStabilimento And appTestata.Settimana = mTestata.Settimana And appTestata.Anno = mTestata.Anno) Then
                Dim myReaderNoKit, myReaderKit As DbDataReader
                myReaderNoKit = Nothing
                If Inizializzato = True Then
                    Try
                        Using DBConn As DbConnection = New SqlConnection(My.Settings.stickerDBConnectionString)
                            DBConn.Open()

                            cmdNoKit.Connection = DBConn
                            ' The plant ID is converted to Integer for the line parameter, so a
                            ' non-numeric ID fails here and comes out as segnalazione028. The
                            ' module parameter gets the string as it is.
                            cmdNoKit.Parameters("@IDStabilimentoLin").Value = CType(appTestata.IDStabilimento, Integer)
                            cmdNoKit.Parameters("@IDStabilimentoMod").Value = appTestata.IDStabilimento
                            If cKit <> "" Then
                                cmdNoKit.Parameters("@IDStabilimentoKit").Value = appTestata.IDStabilimento
                            End If
                            cmdNoKit.Parameters("@IDProduzione").Value = appTestata.IDProduzione

                            myReaderNoKit = cmdNoKit.ExecuteReader()

                            While myReaderNoKit.Read()

                                ' Rows whose StampaSchemi is explicitly False use the simple
                                ' module code. True or NULL falls through to the module with
                                ' schema.
                                If myReaderNoKit("StampaSchemi") IsNot Convert.DBNull AndAlso Not CType(myReaderNoKit("StampaSchemi"), Boolean) Then

                                    If myReaderNoKit("ModuloSemplice") Is Convert.DBNull Then
                                        ' Each *RO* line holds the module code right-aligned in 6
                                        ' characters (000000 when NULL), Qta as 10 zero-padded
                                        ' digits, 6 spaces, "LIN " and Linea right-aligned in 2,
                                        ' then the first 14 characters of the file name. Example:
                                        ' module 123, Qta 45 and Linea 7 give "*RO*
                                        ' 1230000000045      LIN  7" followed by those 14
                                        ' characters.
                                        FileStandard.WriteLine("*RO*" & "000000" & CType(myReaderNoKit("Qta"), Integer).ToString("0000000000") & New String(CType(" ", Char), 6) & "LIN " & CType(myReaderNoKit("Linea"), String).PadLeft(2) & strFileStandard.Substring(0, 14))
                                        log4net.LogManager.GetLogger("PrintManager").Error("Errore per l'esportazione al Gestionale Modulo di riferimento NULLO.")
                                    Else
                                        FileStandard.WriteLine("*RO*" & CType(myReaderNoKit("ModuloSemplice"), String).PadLeft(6) & CType(myReaderNoKit("Qta"), Integer).ToString("0000000000") & New String(CType(" ", Char), 6) & "LIN " & CType(myReaderNoKit("Linea"), String).PadLeft(2) & strFileStandard.Substring(0, 14))
                                        log4net.LogManager.GetLogger("PrintManager").Error("Errore per l'esportazione al Gestionale Modulo di riferimento NULLO.")
                                    End If

                                Else

                                    If myReaderNoKit("ModuloConSchema") Is Convert.DBNull Then
                                        FileStandard.WriteLine("*RO*" & "000000" & CType(myReaderNoKit("Qta"), Integer).ToString("0000000000") & New String(CType(" ", Char), 6) & "LIN " & CType(myReaderNoKit("Linea"), String).PadLeft(2) & strFileStandard.Substring(0, 14))
                                        log4net.LogManager.GetLogger("PrintManager").Error("Errore per l'esportazione al Gestionale Modulo di riferimento NULLO.")
                                    Else
                                        FileStandard.WriteLine("*RO*" & CType(myReaderNoKit("ModuloConSchema"), String).PadLeft(6) & CType(myReaderNoKit("Qta"), Integer).ToString("0000000000") & New String(CType(" ", Char), 6) & "LIN " & CType(myReaderNoKit("Linea"), String).PadLeft(2) & strFileStandard.Substring(0, 14))
                                    End If

                                End If
                                ' Every row of this query is counted, including rows written with
                                ' the 000000 placeholder.
                                intRigheConModulo += 1
                            End While

                            myReaderNoKit.Close()

                            ' The first reader is already closed before the kit command reuses the
                            ' same open connection.
                            If cKit <> "" Then
                                myReaderKit = Nothing
                                cmdKit.Connection = DBConn
                                ' Unlike the non-kit command, the line parameter here is only the
                                ' last character of the plant ID; for example, ID 12 gives "2". An
                                ' empty ID makes Substring throw.
                                cmdKit.Parameters("@IDStabilimentoLin").Value = appTestata.IDStabilimento.Substring(appTestata.IDStabilimento.Length - 1, 1)
                                cmdKit.Parameters("@IDStabilimentoMod").Value = appTestata.IDStabilimento
                                cmdKit.Parameters("@IDStabilimentoKit").Value = appTestata.IDStabilimento
                                cmdKit.Parameters("@IDProduzione").Value = appTestata.IDProduzione

                                myReaderKit = cmdKit.ExecuteReader()
                                While myReaderKit.Read()
                                    ' A NULL kit code is written as 079079 and, unlike the non-kit
                                    ' loop, is not added to intRigheConModulo.
                                    If myReaderKit("CodiceKit") Is DBNull.Value Then
                                        FileStandard.WriteLine("*RO*" & "079079" & CType(myReaderKit("Qta"), Integer).ToString("0000000000") & New String(CType(" ", Char), 6) & "LIN " & CType(myReaderKit("Linea"), String).PadLeft(2) & strFileStandard.Substring(0, 14))
                                    Else
                                        FileStandard.WriteLine("*RO*" & CType(myReaderKit("CodiceKit"), String).PadLeft(6) & CType(myReaderKit("Qta"), Integer).ToString("0000000000") & New String(CType(" ", Char), 6) & "LIN " & CType(myReaderKit("Linea"), String).PadLeft(2) & strFileStandard.Substring(0, 14))
                                        intRigheConModulo += 1
                                    End If
                                End While
                                myReaderKit.Close()
                            End If

                            DBConn.Close()
                        End Using

                    Catch ex As Exception
                        ' Any database, conversion or write failure is rethrown as segnalazione028
                        ' with the original exception as inner exception. Lines written before the
                        ' failure stay in the file.
                        Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione028, ex)
                    End Try

                Else
                    Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione027)
                End If

            Else
                Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione030)
            End If
        End Sub

        ''' <summary>
        ''' Writes the *CC* trailer with year and week, then closes the file. The file is deleted
        ''' when no counted line was written. Afterwards Inizializzato is False, so
        ''' InserisciProduzione and Salva throw segnalazione027 until Inizializza runs again.
        ''' </summary>
        Public Sub Salva()
            If Inizializzato Then
                Try
                    'FIle Standard
                    Dim strRiga As String
                    strRiga = "*CC*Anno: " & mTestata.Anno & " Settimana: " & mTestata.Settimana
                    FileStandard.WriteLine(strRiga)
                    FileStandard.Close()
                    If intRigheConModulo = 0 Then
                        ' The full path is PathFile and the name joined by plain concatenation, so
                        ' PathFile must already end with a path separator; the same holds for the
                        ' checks and creation in Inizializza.
                        My.Computer.FileSystem.DeleteFile(mStabilimento.PathFile & strFileStandard)
                    End If
                    Inizializzato = False
                Catch ex As Exception
                    Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione029, ex)
                End Try
            Else
                Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione027)
            End If
        End Sub

        'Inizializza la classe
        Public Sub Inizializza()

            ' This local context hides the mydataContext field and is used only to look up the
            ' plant's export settings.
            Dim mydataContext As New ModuliPDFDataContext

            ' The company setting is compared in upper case to choose the file-name prefix; any
            ' company not listed gets ORD_NOCL.
            Select Case Manager.CFGManager.Ditta.ToUpper
                Case "SYTAVIO"
                    strPrefissoFile = "ORD_SOLDENIX"
                Case "TORLANO"
                    strPrefissoFile = "ORD_NECT"
                Case "EVDAFEN"
                    strPrefissoFile = "ORD_EVDAFEN"
                Case "VELVORO"
                    strPrefissoFile = "ORD_VELVORO"
                Case Else
                    strPrefissoFile = "ORD_NOCL"
            End Select
            strPrefissoFile = strPrefissoFile & "_"
            mStabilimento = (From appStab In mydataContext.GestionaleStabilimento
                                 Where appStab.IDStabilimento = mTestata.IDStabilimento
                                 Select appStab).FirstOrDefault

            ' A missing plant record, a missing folder or a failed file creation only shows a
            ' message box and leaves Inizializzato False. The failure then shows up later as
            ' segnalazione027 from InserisciProduzione or Salva.
            If mStabilimento Is Nothing Then
                frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.PrintManager_segnalazione022, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Else

                If My.Computer.FileSystem.DirectoryExists(mStabilimento.PathFile) Then
                    Try
                        ' The name is the prefix, the plant ID and an underscore, then Anno and
                        ' Settimana with nothing between them, and .SARA.txt; for example, plant
                        ' 12 gives ORD_NOCL_12_ followed by year, week and the extension.
                        strFileStandard = strPrefissoFile & mTestata.IDStabilimento & "_" & mTestata.Anno & mTestata.Settimana & ".SARA.txt"
                        If My.Computer.FileSystem.FileExists(mStabilimento.PathFile & strFileStandard) Then
                            ' An existing export is kept: the new name adds date and time
                            ' right after the week. "HH" is a 24-hour clock.
                            strFileStandard = strPrefissoFile & mTestata.IDStabilimento & "_" & mTestata.Anno & mTestata.Settimana & Format(Now, "yyyy-MM-dd") & "_" & Format(Now, "HH-mm-ss") & ".SARA.txt"
                        End If
                        FileStandard = File.CreateText(mStabilimento.PathFile & strFileStandard)
                        Dim strRiga As String
                        ' *TT* header: CodiceGestionale right-aligned in 6 characters, 28 spaces
                        ' (2 + 6 + 20), then TipoOrdine right-aligned in 2.
                        strRiga = "*TT*" & mStabilimento.CodiceGestionale.PadLeft(6) & New String(CType(" ", Char), 2) & New String(CType(" ", Char), 6) & New String(CType(" ", Char), 20) & mStabilimento.TipoOrdine.PadLeft(2)
                        FileStandard.WriteLine(strRiga)
                        ' The *DD* line is a fixed marker followed by 81 spaces.
                        strRiga = ("*DD**N.P.*" & New String(CType(" ", Char), 81))
                        FileStandard.WriteLine(strRiga)
                        ' The flag is set only after both header lines are written, so any failure
                        ' above leaves the exporter unusable.
                        Inizializzato = True
                    Catch ex As Exception
                        ' Releases the writer if the failure came after File.CreateText had opened
                        ' it.
                        If FileStandard IsNot Nothing Then
                            FileStandard.Close()
                        End If
                        frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.PrintManager_segnalazione024, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                    End Try
                Else
                    frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.PrintManager_segnalazione023, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                End If
            End If
        End Sub

    End Class

End Class

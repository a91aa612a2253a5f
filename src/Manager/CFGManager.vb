Namespace Manager
''' <summary>
''' Shared holder for the settings kept in ConfigurationFiles\Generale.xml under the program folder.
''' Each property caches its value in a Shared field. The getter reads only that field; the setter
''' writes the file first and then the field. No instance is ever needed.
''' </summary>
Public Class CFGManager
    ''' <summary>
    ''' Backing field for TBArticoli. It holds Nothing until caricaImpostazioni runs. After loading
    ''' it holds the text from the file, or an empty string when the key is absent.
    ''' String.IsNullOrEmpty therefore treats the not-yet-loaded and the loaded-but-unset states
    ''' alike.
    ''' </summary>
    Private Shared mTBArticoli As  String
    Public Shared Property TBArticoli() As  String
        Get
            ' Each getter in the class returns its cached field without opening Generale.xml. An
            ' edit made to the file outside these setters is not seen until caricaImpostazioni
            ' reloads every field.
            Return mTBArticoli
        End Get
        Set(ByVal value As  String)
            ' Each assignment opens the file again and saves this one key. Setting several
            ' properties in a row therefore writes the file once per property, even when the value
            ' has not changed.
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            ' The file is written before the field. If SetSetting throws, the assignment below
            ' does not run and the cached value stays as it was.
            objXML.SetSetting("TBArticoli", value)
            mTBArticoli = value
        End Set
    End Property
    ''' <summary>
    ''' Like mTBArticoli, this is Nothing before loading and an empty string after loading when the
    ''' key is missing.
    ''' </summary>
    Private Shared mTBAllegati As  String
    Public Shared Property TBAllegati() As  String
        Get
            Return mTBAllegati
        End Get
        Set(ByVal value As  String)
            ' Every setter and the loader build the path the same way. Application.StartupPath
            ' comes without a trailing separator, so the literal starts with a backslash. With a
            ' program folder of C:\Prog, the file is C:\Prog\ConfigurationFiles\Generale.xml.
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("TBAllegati", value)
            mTBAllegati = value
        End Set
    End Property
    ''' <summary>
    ''' Holds a relative file path whose default is FilesImportazione\TARGHETT.PRN. It names a file,
    ''' not a folder, so unlike the folder settings it does not end in a backslash.
    ''' </summary>
    Private Shared mFilesImportazione As  String
    Public Shared Property FilesImportazione() As  String
        Get
            Return mFilesImportazione
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FilesImportazione", value)
            mFilesImportazione = value
            ' Assigning Nothing only drops the local reference just before it would leave scope at
            ' End Set. It calls no Dispose and does not save or close anything by itself.
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Kept as a single piece of text with the default 1040_it-IT. Neither the setter nor the
    ''' loader splits, parses or checks it.
    ''' </summary>
    Private Shared mLinguaBase As  String
    Public Shared Property LinguaBase() As  String
        Get
            Return mLinguaBase
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("LinguaBase", value)
            mLinguaBase = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Relative folder whose default is ModuliPDF\. Nothing in this class prefixes
    ''' Application.StartupPath to it, so the base folder it is resolved against is left to the code
    ''' that reads it.
    ''' </summary>
    Private Shared mpathModuli As  String
    Public Shared Property pathModuli() As  String
        Get
            Return mpathModuli
        End Get
        Set(ByVal value As  String)
            ' The key string pathModuli has the same lower-case p as the property, and the loader
            ' uses that same spelling.
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("pathModuli", value)
            mpathModuli = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the path exactly as given and adds no trailing backslash. An assigned
    ''' value of C:\Out therefore stays C:\Out, unlike the default PDF\, which ends in one.
    ''' </summary>
    Private Shared mPathPDF As  String
    Public Shared Property PathPDF() As  String
        Get
            Return mPathPDF
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            ' The key is "pathPDF", which differs in case from the property name. The loader reads
            ' the same key, so both must change together.
            objXML.SetSetting("pathPDF", value)
            mPathPDF = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Relative folder whose default is TMP\. It is read and written under the key pathTMP.
    ''' </summary>
    Private Shared mPathTMP As  String
    Public Shared Property PathTMP() As  String
        Get
            Return mPathTMP
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            ' The key is "pathTMP", matching the loader rather than the property name.
            objXML.SetSetting("pathTMP", value)
            mPathTMP = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is Etichetta. The value is stored and returned unchanged.
    ''' </summary>
    Private Shared mlblModulo As  String
    Public Shared Property lblModulo() As  String
        Get
            Return mlblModulo
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblModulo", value)
            mlblModulo = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Relative folder whose default is Allegati\. It has the same trailing-backslash form as the
    ''' other folder defaults.
    ''' </summary>
    Private Shared mpathAllegati As  String
    Public Shared Property pathAllegati() As  String
        Get
            Return mpathAllegati
        End Get
        Set(ByVal value As  String)
            ' As with every setter, the value is written under its own key and no other key in the
            ' file is touched.
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("pathAllegati", value)
            mpathAllegati = value
            objXML = Nothing
        End Set
    End Property
    Private Shared mFTPPath As  String
    Public Shared Property FTPPath() As  String
        Get
            Return mFTPPath
        End Get
        Set(ByVal value As  String)
            ' Saving FTPPath does not change FTPUser, FTPPassword or FTPPorta. Each of the four
            ' has its own key and its own setter call.
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FTPPath", value)
            mFTPPath = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loaded from its own key in Generale.xml like every other setting. The setter hands the text
    ''' to SetSetting unchanged, and no transformation happens in this class.
    ''' </summary>
    Private Shared mFTPPassword As  String
    Public Shared Property FTPPassword() As  String
        Get
            Return mFTPPassword
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FTPPassword", value)
            mFTPPassword = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' User name for the same connection settings as FTPPath. It is loaded from its own key with a
    ''' fixed text default.
    ''' </summary>
    Private Shared mFTPUser As  String
    Public Shared Property FTPUser() As  String
        Get
            Return mFTPUser
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FTPUser", value)
            mFTPUser = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Relative folder whose default is TXT\. It is separate from PathFileTxtArchivio, which
    ''' defaults to an empty string.
    ''' </summary>
    Private Shared mpathTXT As  String
    Public Shared Property pathTXT() As  String
        Get
            Return mpathTXT
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("pathTXT", value)
            mpathTXT = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Holds a name as text. Its default is the same text as ArticoliManager's default, but the two
    ''' are separate keys and fields.
    ''' </summary>
    Private Shared mProduzioneManager As  String
    Public Shared Property ProduzioneManager() As  String
        Get
            Return mProduzioneManager
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ProduzioneManager", value)
            mProduzioneManager = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Text setting whose default is PrintManager. It is stored and returned as plain text without
    ''' any lookup here.
    ''' </summary>
    Private Shared mPrintAction As  String
    Public Shared Property PrintAction() As  String
        Get
            Return mPrintAction
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("PrintAction", value)
            mPrintAction = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Changing ArticoliManager does not change ProduzioneManager. Each setter writes only its own
    ''' key, even though both load the same default.
    ''' </summary>
    Private Shared mArticoliManager As  String
    Public Shared Property ArticoliManager() As  String
        Get
            Return mArticoliManager
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ArticoliManager", value)
            mArticoliManager = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The default Numero Stabilimento contains a space. The value is kept exactly as written, with
    ''' no trimming.
    ''' </summary>
    Private Shared mlblStabilimento As  String
    Public Shared Property lblStabilimento() As  String
        Get
            Return mlblStabilimento
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblStabilimento", value)
            mlblStabilimento = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Text setting whose default is Linea. It is loaded and saved under the key lblLinea.
    ''' </summary>
    Private Shared mlblLinea As  String
    Public Shared Property lblLinea() As  String
        Get
            Return mlblLinea
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblLinea", value)
            mlblLinea = value
            objXML = Nothing
        End Set
    End Property


    ''' <summary>
    ''' Text setting whose default is Anno.
    ''' </summary>
    Private Shared mlblAnno As  String
    Public Shared Property lblAnno() As  String
        Get
            Return mlblAnno
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblAnno", value)
            mlblAnno = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Text setting whose default is Settimana.
    ''' </summary>
    Private Shared mlblSettimana As  String
    Public Shared Property lblSettimana() As  String
        Get
            Return mlblSettimana
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblSettimana", value)
            mlblSettimana = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Kept as text, so the setter accepts anything, such as abc. Because the field is a String,
    ''' reloading abc raises no conversion error, unlike a Boolean key. Any number parsing happens
    ''' outside this class.
    ''' </summary>
    Private Shared mallegatiPageHeight As  String
    Public Shared Property allegatiPageHeight() As  String
        Get
            Return mallegatiPageHeight
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("allegatiPageHeight", value)
            mallegatiPageHeight = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Pairs with allegatiPageHeight. The defaults are 450 for the width and 320 for the height. No
    ''' check here ties the two together.
    ''' </summary>
    Private Shared mallegatiPageWidth As  String
    Public Shared Property allegatiPageWidth() As  String
        Get
            Return mallegatiPageWidth
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("allegatiPageWidth", value)
            mallegatiPageWidth = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Boolean settings are passed to SetSetting as Boolean. On loading they come back through the
    ''' text conversion in caricaImpostazioni.
    ''' </summary>
    Private Shared mesportaFilesAllegati As  Boolean
    ''' <summary>
    ''' Loads as True when the key is absent. Before caricaImpostazioni runs it reads False, so a
    ''' caller reading it too early sees the opposite of the default.
    ''' </summary>
    Public Shared Property esportaFilesAllegati() As  Boolean
        Get
            Return mesportaFilesAllegati
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            ' SetSetting receives a Boolean here, not text. How it becomes text in the file is up
            ' to the config reader. The loader must then be able to turn that text back into a
            ' Boolean, or the load stops at this key.
            objXML.SetSetting("esportaFilesAllegati", value)
            mesportaFilesAllegati = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as True when absent, like esportaFilesAllegati. The two flags are independent keys.
    ''' </summary>
    Private Shared mesportaFilesModuli As  Boolean
    Public Shared Property esportaFilesModuli() As  Boolean
        Get
            Return mesportaFilesModuli
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("esportaFilesModuli", value)
            mesportaFilesModuli = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is Electrical wiring diagram. It is stored and returned as
    ''' written.
    ''' </summary>
    Private Shared mallegatoSchemaElettrici As  String
    Public Shared Property allegatoSchemaElettrici() As  String
        Get
            Return mallegatoSchemaElettrici
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("allegatoSchemaElettrici", value)
            mallegatoSchemaElettrici = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is HandBook.
    ''' </summary>
    Private Shared mallegatoManualeUso As  String
    Public Shared Property allegatoManualeUso() As  String
        Get
            Return mallegatoManualeUso
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("allegatoManualeUso", value)
            mallegatoManualeUso = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Setting this property does not touch ComportamentoStabilimento, although both load 00 as
    ''' their default.
    ''' </summary>
    Private Shared mCodStabilimento As  String
    Public Shared Property CodStabilimento() As  String
        Get
            Return mCodStabilimento
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("CodStabilimento", value)
            mCodStabilimento = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Independent of CodStabilimento, with its own key. The text default 00 keeps both digits here
    ''' as well.
    ''' </summary>
    Private Shared mComportamentoStabilimento As  String
    Public Shared Property ComportamentoStabilimento() As  String
        Get
            Return mComportamentoStabilimento
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ComportamentoStabilimento", value)
            mComportamentoStabilimento = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Relative folder whose default is Test\. It is separate from PathPDF.
    ''' </summary>
    Private Shared mpathTestPDF As  String
    Public Shared Property pathTestPDF() As  String
        Get
            Return mpathTestPDF
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("pathTestPDF", value)
            mpathTestPDF = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The setter takes any text, for example abc. That text is saved and later reloaded without
    ''' error, because no numeric check happens in this class.
    ''' </summary>
    Private Shared mFTPPorta As  String
    Public Shared Property FTPPorta() As  String
        Get
            Return mFTPPorta
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FTPPorta", value)
            mFTPPorta = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Text setting whose default is ArticoloPadre. It is separate from lblArticoloPadreProduzione,
    ''' which defaults to CodiceBase.
    ''' </summary>
    Private Shared mlblArticoloPadre As  String
    Public Shared Property lblArticoloPadre() As  String
        Get
            Return mlblArticoloPadre
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblArticoloPadre", value)
            mlblArticoloPadre = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the whole string as given. Nothing here splits it on the semicolon or
    ''' checks the separator between names.
    ''' </summary>
    Private Shared mallegatiExtraManuali As  String
    Public Shared Property allegatiExtraManuali() As  String
        Get
            Return mallegatiExtraManuali
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("allegatiExtraManuali", value)
            mallegatiExtraManuali = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as True when absent. It is converted from text on loading, like the other Boolean
    ''' settings.
    ''' </summary>
    Private Shared mEsportaGestionale As  Boolean
    Public Shared Property EsportaGestionale() As  Boolean
        Get
            Return mEsportaGestionale
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("EsportaGestionale", value)
            mEsportaGestionale = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent, so the loaded default matches the value it has before loading.
    ''' </summary>
    Private Shared mImportaProduzioni As  Boolean
    Public Shared Property ImportaProduzioni() As  Boolean
        Get
            Return mImportaProduzioni
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ImportaProduzioni", value)
            mImportaProduzioni = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Text setting whose default is IDProduzione.
    ''' </summary>
    Private Shared mlblIDProduzione As  String
    Public Shared Property lblIDProduzione() As  String
        Get
            Return mlblIDProduzione
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblIDProduzione", value)
            mlblIDProduzione = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is Codice Kit, which contains a space.
    ''' </summary>
    Private Shared mlblKit As  String
    Public Shared Property lblKit() As  String
        Get
            Return mlblKit
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblKit", value)
            mlblKit = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent. It is saved as a Boolean through SetSetting.
    ''' </summary>
    Private Shared mVisualizzaSoloEsportazioni As  Boolean
    Public Shared Property VisualizzaSoloEsportazioni() As  Boolean
        Get
            Return mVisualizzaSoloEsportazioni
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("VisualizzaSoloEsportazioni", value)
            mVisualizzaSoloEsportazioni = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Kept as a String even though the default is the digit 0. Code reading it gets text such as
    ''' 0, not the number zero.
    ''' </summary>
    Private Shared mTipoImportFileProduzione As  String
    Public Shared Property TipoImportFileProduzione() As  String
        Get
            Return mTipoImportFileProduzione
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("TipoImportFileProduzione", value)
            mTipoImportFileProduzione = value
            objXML = Nothing
        End Set
    End Property
    Private Shared mFTPScambioDatiServer As  String
    Public Shared Property FTPScambioDatiServer() As  String
        Get
            Return mFTPScambioDatiServer
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FTPScambioDatiServer", value)
            mFTPScambioDatiServer = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Loads as False when absent. The server, user and password for this exchange are loaded
    ''' whatever this flag holds.
    ''' </summary>
    Private Shared mUtilizzaFTPScambioDati As  Boolean
    Public Shared Property UtilizzaFTPScambioDati() As  Boolean
        Get
            Return mUtilizzaFTPScambioDati
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("UtilizzaFTPScambioDati", value)
            mUtilizzaFTPScambioDati = value
            objXML = Nothing
        End Set
    End Property


    ''' <summary>
    ''' User for the FTPScambioDati settings. It is loaded from its own key with a fixed text
    ''' default.
    ''' </summary>
    Private Shared mFTPScambioDatiUser As  String
    Public Shared Property FTPScambioDatiUser() As  String
        Get
            Return mFTPScambioDatiUser
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FTPScambioDatiUser", value)
            mFTPScambioDatiUser = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Password for the FTPScambioDati settings. It is passed to SetSetting as the exact text
    ''' assigned.
    ''' </summary>
    Private Shared mFTPScambioDatiPassword As  String
    Public Shared Property FTPScambioDatiPassword() As  String
        Get
            Return mFTPScambioDatiPassword
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FTPScambioDatiPassword", value)
            mFTPScambioDatiPassword = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is Key Account.
    ''' </summary>
    Private Shared mlblCliente As  String
    Public Shared Property lblCliente() As  String
        Get
            Return mlblCliente
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblCliente", value)
            mlblCliente = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent. Before loading it also reads False.
    ''' </summary>
    Private Shared mEliminaFileTxtDopoImport As  Boolean
    Public Shared Property EliminaFileTxtDopoImport() As  Boolean
        Get
            Return mEliminaFileTxtDopoImport
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("EliminaFileTxtDopoImport", value)
            mEliminaFileTxtDopoImport = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Defaults to an empty string, unlike the other folder settings, which default to a relative
    ''' folder ending in a backslash.
    ''' </summary>
    Private Shared mPathFileTxtArchivio As  String
    Public Shared Property PathFileTxtArchivio() As  String
        Get
            Return mPathFileTxtArchivio
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("PathFileTxtArchivio", value)
            mPathFileTxtArchivio = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is Quantita.
    ''' </summary>
    Private Shared mlblQuantitaRiga As  String
    Public Shared Property lblQuantitaRiga() As  String
        Get
            Return mlblQuantitaRiga
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblQuantitaRiga", value)
            mlblQuantitaRiga = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent. FileDiProceduraAggiornamentoEsterno is loaded whether this flag
    ''' is True or False.
    ''' </summary>
    Private Shared mAttivaProceduraAggiornamento As  Boolean
    Public Shared Property AttivaProceduraAggiornamento() As  Boolean
        Get
            Return mAttivaProceduraAggiornamento
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("AttivaProceduraAggiornamento", value)
            mAttivaProceduraAggiornamento = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Defaults to an empty string when the key is absent.
    ''' </summary>
    Private Shared mFileDiProceduraAggiornamentoEsterno As  String
    Public Shared Property FileDiProceduraAggiornamentoEsterno() As  String
        Get
            Return mFileDiProceduraAggiornamentoEsterno
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("FileDiProceduraAggiornamentoEsterno", value)
            mFileDiProceduraAggiornamentoEsterno = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The key starts with a capital L, unlike most other label keys. The setter and the loader
    ''' both use LblNote3, so they stay in step.
    ''' </summary>
    Private Shared mLblNote3 As  String
    Public Shared Property LblNote3() As  String
        Get
            Return mLblNote3
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("LblNote3", value)
            mLblNote3 = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is CodiceBase. It is separate from lblArticoloPadre.
    ''' </summary>
    Private Shared mlblArticoloPadreProduzione As  String
    Public Shared Property lblArticoloPadreProduzione() As  String
        Get
            Return mlblArticoloPadreProduzione
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblArticoloPadreProduzione", value)
            mlblArticoloPadreProduzione = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent.
    ''' </summary>
    Private Shared mEsportaRiepilogativo As  Boolean
    Public Shared Property EsportaRiepilogativo() As  Boolean
        Get
            Return mEsportaRiepilogativo
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("EsportaRiepilogativo", value)
            mEsportaRiepilogativo = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as True when absent. Before loading it reads False.
    ''' </summary>
    Private Shared mSegnalaArticoloInStatoDaControllare As  Boolean
    Public Shared Property SegnalaArticoloInStatoDaControllare() As  Boolean
        Get
            Return mSegnalaArticoloInStatoDaControllare
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("SegnalaArticoloInStatoDaControllare", value)
            mSegnalaArticoloInStatoDaControllare = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The value loaded for this setting feeds the default of ImmagineDebug. Assigning this
    ''' property later rewrites only its own key. mImmagineDebug keeps its old value until the next
    ''' load, and even then it changes only if the ImmagineDebug key is absent.
    ''' </summary>
    Private Shared mPathFileImmagine As  String
    Public Shared Property PathFileImmagine() As  String
        Get
            Return mPathFileImmagine
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("PathFileImmagine", value)
            mPathFileImmagine = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Holds a name as text with a fixed default. It is stored and returned without any lookup.
    ''' </summary>
    Private Shared mBaseUtil As  String
    Public Shared Property BaseUtil() As  String
        Get
            Return mBaseUtil
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("BaseUtil", value)
            mBaseUtil = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is Data.
    ''' </summary>
    Private Shared mlblData As  String
    Public Shared Property lblData() As  String
        Get
            Return mlblData
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblData", value)
            mlblData = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is PDF. Any text assigned is saved as is.
    ''' </summary>
    Private Shared mTipoEsportazione As  String
    Public Shared Property TipoEsportazione() As  String
        Get
            Return mTipoEsportazione
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("TipoEsportazione", value)
            mTipoEsportazione = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the path as given and does not add or remove a leading backslash.
    ''' </summary>
    Private Shared mScriptEsportazione As  String
    Public Shared Property ScriptEsportazione() As  String
        Get
            Return mScriptEsportazione
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ScriptEsportazione", value)
            mScriptEsportazione = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as True when absent. ScriptEsportaRiepilogo is loaded regardless of this flag.
    ''' </summary>
    Private Shared mAttivaScriptEsportaRiepilogo As  Boolean
    Public Shared Property AttivaScriptEsportaRiepilogo() As  Boolean
        Get
            Return mAttivaScriptEsportaRiepilogo
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("AttivaScriptEsportaRiepilogo", value)
            mAttivaScriptEsportaRiepilogo = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Holds the command text whose default contains a {0} placeholder. The setter stores the value
    ''' unchanged and does not check that a placeholder is present.
    ''' </summary>
    Private Shared mScriptEsportaRiepilogo As  String
    Public Shared Property ScriptEsportaRiepilogo() As  String
        Get
            Return mScriptEsportaRiepilogo
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ScriptEsportaRiepilogo", value)
            mScriptEsportaRiepilogo = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Text setting whose default is EAN.
    ''' </summary>
    Private Shared mlblBarcodeEAN13 As  String
    Public Shared Property lblBarcodeEAN13() As  String
        Get
            Return mlblBarcodeEAN13
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblBarcodeEAN13", value)
            mlblBarcodeEAN13 = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent. PostElaborazione is loaded whether this flag is set or not.
    ''' </summary>
    Private Shared mEseguiPostElaborazione As  Boolean
    Public Shared Property EseguiPostElaborazione() As  Boolean
        Get
            Return mEseguiPostElaborazione
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("EseguiPostElaborazione", value)
            mEseguiPostElaborazione = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The setter saves the command text unchanged. The &lt;INPUT&gt; and &lt;OUTPUT&gt; tokens are
    ''' not checked or replaced in this class.
    ''' </summary>
    Private Shared mPostElaborazione As  String
    Public Shared Property PostElaborazione() As  String
        Get
            Return mPostElaborazione
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("PostElaborazione", value)
            mPostElaborazione = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Defaults to an empty string when the key is absent.
    ''' </summary>
    Private Shared mRagioneSocialeCostruttore As  String
    Public Shared Property RagioneSocialeCostruttore() As  String
        Get
            Return mRagioneSocialeCostruttore
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("RagioneSocialeCostruttore", value)
            mRagioneSocialeCostruttore = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the text exactly as given and trims nothing. The leading and trailing
    ''' spaces of the default are kept only if the value keeps them.
    ''' </summary>
    Private Shared mMadeIN As  String
    Public Shared Property MadeIN() As  String
        Get
            Return mMadeIN
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("MadeIN", value)
            mMadeIN = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Because the property is a String, leading zeros survive only when callers assign text such
    ''' as 0051. A number converted to text would already have lost them.
    ''' </summary>
    Private Shared mCodiceCE As  String
    Public Shared Property CodiceCE() As  String
        Get
            Return mCodiceCE
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("CodiceCE", value)
            mCodiceCE = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The field is spelled in capitals, but Visual Basic identifiers ignore case, so this spelling
    ''' has no effect. The string lblOrdine is what has to match the key in the loader.
    ''' </summary>
    Private Shared mLBLOrdine As  String
    Public Shared Property lblOrdine() As  String
        Get
            Return mLBLOrdine
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("lblOrdine", value)
            mLBLOrdine = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the path unchanged, including any leading backslash such as the one in the
    ''' default.
    ''' </summary>
    Private Shared mPathFont As  String
    Public Shared Property PathFont() As  String
        Get
            Return mPathFont
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("PathFont", value)
            mPathFont = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent.
    ''' </summary>
    Private Shared mApriFileGenerati As  Boolean
    Public Shared Property ApriFileGenerati() As  Boolean
        Get
            Return mApriFileGenerati
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ApriFileGenerati", value)
            mApriFileGenerati = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The default runs A to Z and then a to n, 40 characters in all. The setter accepts text of
    ''' any length.
    ''' </summary>
    Private Shared mCaratteriPerSimboli As  String
    Public Shared Property CaratteriPerSimboli() As  String
        Get
            Return mCaratteriPerSimboli
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("CaratteriPerSimboli", value)
            mCaratteriPerSimboli = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent.
    ''' </summary>
    Private Shared mAbilitaModificaMatricola As  Boolean
    Public Shared Property AbilitaModificaMatricola() As  Boolean
        Get
            Return mAbilitaModificaMatricola
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("AbilitaModificaMatricola", value)
            mAbilitaModificaMatricola = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent.
    ''' </summary>
    Private Shared mChiediDatiRiga As  Boolean
    Public Shared Property ChiediDatiRiga() As  Boolean
        Get
            Return mChiediDatiRiga
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ChiediDatiRiga", value)
            mChiediDatiRiga = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent. It is independent of the ImportaProduzioni flag.
    ''' </summary>
    Private Shared mImportaProduzioneConAnagraficaCompleta As  Boolean
    Public Shared Property ImportaProduzioneConAnagraficaCompleta() As  Boolean
        Get
            Return mImportaProduzioneConAnagraficaCompleta
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ImportaProduzioneConAnagraficaCompleta", value)
            mImportaProduzioneConAnagraficaCompleta = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Loads as False when absent, the same value the field holds before caricaImpostazioni runs.
    ''' </summary>
    Private Shared mDebug As  Boolean
    ''' <summary>
    ''' Inside this class, Debug names this property. System.Diagnostics.Debug therefore has to be
    ''' written out in full here.
    ''' </summary>
    Public Shared Property Debug() As  Boolean
        Get
            Return mDebug
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("Debug", value)
            mDebug = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as False when absent. NumeroMassimoPaginePerFile is loaded separately, whatever this
    ''' flag holds.
    ''' </summary>
    Private Shared mDividiFilePDF As  Boolean
    Public Shared Property DividiFilePDF() As  Boolean
        Get
            Return mDividiFilePDF
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("DividiFilePDF", value)
            mDividiFilePDF = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' A text setting whose loaded default is the text 300. It is stored and returned as a String.
    ''' </summary>
    Private Shared mCampoChiaveArticoloPrintPDF As  String
    Public Shared Property CampoChiaveArticoloPrintPDF() As  String
        Get
            Return mCampoChiaveArticoloPrintPDF
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("CampoChiaveArticoloPrintPDF", value)
            mCampoChiaveArticoloPrintPDF = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' This is the only Integer setting. It reads 0 before loading and 300 by default after.
    ''' </summary>
    Private Shared mNumeroMassimoPaginePerFile As  Integer
    ''' <summary>
    ''' The loader converts the text to Integer. Text beyond the Integer range, such as 3000000000,
    ''' raises an overflow error during loading, and the lines after that point are not loaded.
    ''' </summary>
    Public Shared Property NumeroMassimoPaginePerFile() As  Integer
        Get
            Return mNumeroMassimoPaginePerFile
        End Get
        Set(ByVal value As  Integer)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            ' No range check is made here. Zero or a negative number such as -5 is saved and comes
            ' back as -5 on the next load.
            objXML.SetSetting("NumeroMassimoPaginePerFile", value)
            mNumeroMassimoPaginePerFile = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Loads as False when absent.
    ''' </summary>
    Private Shared mDividiStampePerFornitore As  Boolean
    Public Shared Property DividiStampePerFornitore() As  Boolean
        Get
            Return mDividiStampePerFornitore
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("DividiStampePerFornitore", value)
            mDividiStampePerFornitore = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Loads as True when absent. Before loading it reads False.
    ''' </summary>
    Private Shared mRichiediAvvisi As  Boolean
    Public Shared Property RichiediAvvisi() As  Boolean
        Get
            Return mRichiediAvvisi
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("RichiediAvvisi", value)
            mRichiediAvvisi = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Holds a name as text with a fixed default.
    ''' </summary>
    Private Shared mDitta As  String
    Public Shared Property Ditta() As  String
        Get
            Return mDitta
        End Get
        Set(ByVal value As  String)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("Ditta", value)
            mDitta = value
            objXML = Nothing
        End Set
    End Property


    ''' <summary>
    ''' Loads as False when absent. ImmagineDebug is loaded whether this flag is True or False.
    ''' </summary>
    Private Shared mDebugStampaImmagineTest As  Boolean
    Public Shared Property DebugStampaImmagineTest() As  Boolean
        Get
            Return mDebugStampaImmagineTest
        End Get
        Set(ByVal value As  Boolean)
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("DebugStampaImmagineTest", value)
            mDebugStampaImmagineTest = value
            objXML = Nothing
        End Set
    End Property
    ''' <summary>
    ''' Once this setter has written the key, the next load reads that stored value. The default
    ''' derived from PathFileImmagine then no longer applies.
    ''' </summary>
    Private Shared mImmagineDebug As  String
    Public Shared Property ImmagineDebug() As  String
        Get
            Return mImmagineDebug
        End Get
        Set(ByVal value As  String)
            ' Writing ImmagineDebug does not read or change PathFileImmagine. Only the loader
            ' links the two.
            Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
            objXML.SetSetting("ImmagineDebug", value)
            mImmagineDebug = value
            objXML = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Fills every backing field from Generale.xml and uses the second argument when a key is
    ''' absent. Until this runs, string properties return Nothing, Boolean ones return False and
    ''' NumeroMassimoPaginePerFile returns 0. Defaults exist only in this method; the setters write
    ''' whatever value they are given. Calling it again replaces every cached value with what is in
    ''' the file, including values assigned since the last load.
    ''' </summary>
    Public Shared Sub caricaImpostazioni()
        ' This must be the same file the setters write. Moving or renaming it means changing every
        ' setter as well as this line.
        Dim objXML As New fendalia.common.XMLFileConfig(Application.StartupPath & "\ConfigurationFiles\Generale.xml")
        ' Each line reads one key and overwrites one field. Only the ImmagineDebug line depends on
        ' another. Otherwise the order matters only for where a conversion error stops the load.
        mTBArticoli = objXML.GetSettingDefault("TBArticoli", "")
        mTBAllegati = objXML.GetSettingDefault("TBAllegati", "")
        ' The default is a relative path to a file inside a folder, not a folder that ends in a
        ' backslash.
        mFilesImportazione = objXML.GetSettingDefault("FilesImportazione", "FilesImportazione\TARGHETT.PRN")
        mLinguaBase = objXML.GetSettingDefault("LinguaBase", "1040_it-IT")
        ' Folder defaults here are relative and end in a backslash, so a name can be appended to
        ' them directly.
        mpathModuli = objXML.GetSettingDefault("pathModuli", "ModuliPDF\")
        mPathPDF = objXML.GetSettingDefault("pathPDF", "PDF\")
        mPathTMP = objXML.GetSettingDefault("pathTMP", "TMP\")
        mlblModulo = objXML.GetSettingDefault("lblModulo", "Etichetta")
        mFTPPath = objXML.GetSettingDefault("FTPPath", "ftp://ftp.vendor.example/")
        mFTPUser = objXML.GetSettingDefault("FTPUser", "ftpuser")
        mFTPPassword = objXML.GetSettingDefault("FTPPassword", "<FTP_PASSWORD>")
        mpathAllegati = objXML.GetSettingDefault("pathAllegati", "Allegati\")
        mpathTXT = objXML.GetSettingDefault("pathTXT", "TXT\")
        ' ProduzioneManager and ArticoliManager share the same default text but are read from
        ' separate keys.
        mProduzioneManager = objXML.GetSettingDefault("ProduzioneManager", "DranetroImportManager")
        mArticoliManager = objXML.GetSettingDefault("ArticoliManager", "DranetroImportManager")
        mPrintAction = objXML.GetSettingDefault("PrintAction", "PrintManager")
        mlblStabilimento = objXML.GetSettingDefault("lblStabilimento", "Numero Stabilimento")
        mlblLinea = objXML.GetSettingDefault("lblLinea", "Linea")
        mlblAnno = objXML.GetSettingDefault("lblAnno", "Anno")
        mlblSettimana = objXML.GetSettingDefault("lblSettimana", "Settimana")
        ' Page height and width are kept as text, "320" and "450" by default, not as numbers.
        mallegatiPageHeight = objXML.GetSettingDefault("allegatiPageHeight", "320")
        mallegatiPageWidth = objXML.GetSettingDefault("allegatiPageWidth", "450")
        ' Boolean fields take the result with a default given as text, so the value is converted
        ' on assignment. "True" and "False" convert. Text in the file that is not a valid Boolean
        ' raises an error here, and the settings after it are then left unloaded.
        mesportaFilesAllegati = objXML.GetSettingDefault("esportaFilesAllegati", "True")
        ' The conversions follow Visual Basic rules. True and False match in any case, so true
        ' also converts. Numeric text converts too: 0 gives False and any other number gives True.
        ' These implicit conversions compile only with Option Strict Off.
        mesportaFilesModuli = objXML.GetSettingDefault("esportaFilesModuli", "True")
        mallegatoSchemaElettrici = objXML.GetSettingDefault("allegatoSchemaElettrici", "Electrical wiring diagram")
        mallegatoManualeUso = objXML.GetSettingDefault("allegatoManualeUso", "HandBook")
        ' Kept as text, so "00" keeps both digits. A numeric type would reduce it to 0.
        mCodStabilimento = objXML.GetSettingDefault("CodStabilimento", "00")
        mComportamentoStabilimento = objXML.GetSettingDefault("ComportamentoStabilimento", "00")
        mpathTestPDF = objXML.GetSettingDefault("pathTestPDF", "Test\")
        ' The port is stored as text, not as a number.
        mFTPPorta = objXML.GetSettingDefault("FTPPorta", "2152")
        mlblArticoloPadre = objXML.GetSettingDefault("lblArticoloPadre", "ArticoloPadre")
        ' The default holds two names separated by a semicolon.
        mallegatiExtraManuali = objXML.GetSettingDefault("allegatiExtraManuali", "Operating instruction;Installation instruction")
        ' Worked case: if the file holds yes for EsportaGestionale, the conversion fails on this
        ' line. Every field above already holds its new value, while mImportaProduzioni and every
        ' field below keep what they held before the call.
        mEsportaGestionale = objXML.GetSettingDefault("EsportaGestionale", "True")
        mImportaProduzioni = objXML.GetSettingDefault("ImportaProduzioni", "False")
        mlblIDProduzione = objXML.GetSettingDefault("lblIDProduzione", "IDProduzione")
        mlblKit = objXML.GetSettingDefault("lblKit", "Codice Kit")
        mVisualizzaSoloEsportazioni = objXML.GetSettingDefault("VisualizzaSoloEsportazioni", "False")
        ' Stored as text; the default is "0".
        mTipoImportFileProduzione = objXML.GetSettingDefault("TipoImportFileProduzione", "0")
        mFTPScambioDatiServer = objXML.GetSettingDefault("FTPScambioDatiServer", "ftp.customer.example")
        mFTPScambioDatiUser = objXML.GetSettingDefault("FTPScambioDatiUser", "exchangeuser")
        mFTPScambioDatiPassword = objXML.GetSettingDefault("FTPScambioDatiPassword", "<FTP_EXCHANGE_PASSWORD>")
        mUtilizzaFTPScambioDati = objXML.GetSettingDefault("UtilizzaFTPScambioDati", "False")
        mlblCliente = objXML.GetSettingDefault("lblCliente", "Key Account")
        mEliminaFileTxtDopoImport = objXML.GetSettingDefault("EliminaFileTxtDopoImport", "False")
        ' An empty default means a missing key loads as an empty string, not Nothing.
        mPathFileTxtArchivio = objXML.GetSettingDefault("PathFileTxtArchivio", "")
        mlblQuantitaRiga = objXML.GetSettingDefault("lblQuantitaRiga", "Quantita")
        mAttivaProceduraAggiornamento = objXML.GetSettingDefault("AttivaProceduraAggiornamento", "False")
        mFileDiProceduraAggiornamentoEsterno = objXML.GetSettingDefault("FileDiProceduraAggiornamentoEsterno", "")
        mLblNote3 = objXML.GetSettingDefault("LblNote3", "")
        mlblArticoloPadreProduzione = objXML.GetSettingDefault("lblArticoloPadreProduzione", "CodiceBase")
        mEsportaRiepilogativo = objXML.GetSettingDefault("EsportaRiepilogativo", "False")
        mPathFileImmagine = objXML.GetSettingDefault("PathFileImmagine", "")
        mBaseUtil = objXML.GetSettingDefault("BaseUtil", "SytavioBaseUtil")
        mlblData = objXML.GetSettingDefault("lblData", "Data")
        mTipoEsportazione = objXML.GetSettingDefault("TipoEsportazione", "PDF")
        ' This default starts with a backslash, unlike the relative folder defaults above.
        mScriptEsportazione = objXML.GetSettingDefault("ScriptEsportazione", "\SQLscript\ExportSQL.sql")
        mSegnalaArticoloInStatoDaControllare = objXML.GetSettingDefault("SegnalaArticoloInStatoDaControllare", "True")
        mAttivaScriptEsportaRiepilogo = objXML.GetSettingDefault("AttivaScriptEsportaRiepilogo", "True")
        ' Each doubled quote is one quote in a VB literal, so the stored default is CMD /C "PRINT
        ' {0} /D:LPT3". The {0} is a composite-format placeholder.
        mScriptEsportaRiepilogo = objXML.GetSettingDefault("ScriptEsportaRiepilogo", "CMD /C ""PRINT {0} /D:LPT3""")
        mlblBarcodeEAN13 = objXML.GetSettingDefault("lblBarcodeEAN13", "EAN")
        mEseguiPostElaborazione = objXML.GetSettingDefault("EseguiPostElaborazione", "False")
        ' The default text contains the tokens <INPUT> and <OUTPUT> as written.
        mPostElaborazione = objXML.GetSettingDefault("PostElaborazione", "Comando <INPUT> <OUTPUT>")
        mRagioneSocialeCostruttore = objXML.GetSettingDefault("RagioneSocialeCostruttore", "")
        ' The spaces at both ends are part of the default text.
        mMadeIN = objXML.GetSettingDefault("MadeIN", " NRX Made in EU ")
        ' Kept as text so the leading zero of "0051" survives.
        mCodiceCE = objXML.GetSettingDefault("CodiceCE", "0051")
        mLBLOrdine = objXML.GetSettingDefault("lblOrdine", "Ordine")
        ' Unlike the other folder defaults, this one also starts with a backslash.
        mPathFont = objXML.GetSettingDefault("PathFont", "\Font\")
        mApriFileGenerati = objXML.GetSettingDefault("ApriFileGenerati", "False")
        ' The default is 40 characters long: the 26 upper-case letters followed by the 14
        ' lower-case letters a to n.
        mCaratteriPerSimboli = objXML.GetSettingDefault("CaratteriPerSimboli", "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmn")
        mAbilitaModificaMatricola = objXML.GetSettingDefault("AbilitaModificaMatricola", "False")
        mChiediDatiRiga = objXML.GetSettingDefault("ChiediDatiRiga", "False")
        mImportaProduzioneConAnagraficaCompleta = objXML.GetSettingDefault("ImportaProduzioneConAnagraficaCompleta", "False")
        ' This loads the Debug property's field. Inside this class, Debug refers to that property,
        ' as its own comment notes.
        mDebug = objXML.GetSettingDefault("Debug", "False")
        mDividiFilePDF = objXML.GetSettingDefault("DividiFilePDF", "False")
        ' This Integer field is also converted on assignment: "300" becomes 300. A value in the
        ' file that is not a number raises an error here, and the lines after it do not run.
        mNumeroMassimoPaginePerFile = objXML.GetSettingDefault("NumeroMassimoPaginePerFile", "300")
        ' The default here is the text 300. As the field is a String, it is stored as text and not
        ' converted.
        mCampoChiaveArticoloPrintPDF = objXML.GetSettingDefault("CampoChiaveArticoloPrintPDF", "300")
        mDividiStampePerFornitore = objXML.GetSettingDefault("DividiStampePerFornitore", "False")
        mRichiediAvvisi = objXML.GetSettingDefault("RichiediAvvisi", "True")
        ' A text setting with a fixed default name, loaded under the key Ditta.
        mDitta = objXML.GetSettingDefault("Ditta", "Sytavio")
        mDebugStampaImmagineTest = objXML.GetSettingDefault("DebugStampaImmagineTest", "False")
        ' The default is built from mPathFileImmagine, so this line must stay after the one that
        ' loads PathFileImmagine. The join is plain concatenation. With PathFileImmagine "C:\Img\"
        ' the default is "C:\Img\NOIMG.GIF". With "C:\Img" it becomes "C:\ImgNOIMG.GIF", and with
        ' the empty default it is just "NOIMG.GIF".
        mImmagineDebug = objXML.GetSettingDefault("ImmagineDebug", mPathFileImmagine & "NOIMG.GIF")
        ' Dropping the reader at the end does not undo anything already loaded. Every field
        ' assigned above keeps its value.
        objXML = Nothing
    End Sub
End Class
End Namespace

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class LocalizedStrings
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("stickerManager.LocalizedStrings", GetType(LocalizedStrings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property dlgCampiObbligatoriProduzione_001() As String
            Get
                Return ResourceManager.GetString("dlgCampiObbligatoriProduzione_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property dlgGestioneLinee_001() As String
            Get
                Return ResourceManager.GetString("dlgGestioneLinee_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property dlgGestioneLinee_002() As String
            Get
                Return ResourceManager.GetString("dlgGestioneLinee_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property dlgGestioneLinee_003() As String
            Get
                Return ResourceManager.GetString("dlgGestioneLinee_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property dlgQtaArticolo_001() As String
            Get
                Return ResourceManager.GetString("dlgQtaArticolo_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property dlgSceltaArticolo_001() As String
            Get
                Return ResourceManager.GetString("dlgSceltaArticolo_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property dlgSceltaArticolo_002() As String
            Get
                Return ResourceManager.GetString("dlgSceltaArticolo_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property dlgSegnalazioni_001() As String
            Get
                Return ResourceManager.GetString("dlgSegnalazioni_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SytavioBaseUtil_001() As String
            Get
                Return ResourceManager.GetString("SytavioBaseUtil_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SytavioBaseUtil_002() As String
            Get
                Return ResourceManager.GetString("SytavioBaseUtil_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SytavioBaseUtil_003() As String
            Get
                Return ResourceManager.GetString("SytavioBaseUtil_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SytavioBaseUtil_004() As String
            Get
                Return ResourceManager.GetString("SytavioBaseUtil_004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmArticoli_001() As String
            Get
                Return ResourceManager.GetString("frmArticoli_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmArticoli_002() As String
            Get
                Return ResourceManager.GetString("frmArticoli_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmArticoli_003() As String
            Get
                Return ResourceManager.GetString("frmArticoli_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmArticoli_004() As String
            Get
                Return ResourceManager.GetString("frmArticoli_004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmArticoli_005() As String
            Get
                Return ResourceManager.GetString("frmArticoli_005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmDatiArticoloNuovo_001() As String
            Get
                Return ResourceManager.GetString("frmDatiArticoloNuovo_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmDatiArticoloNuovo_002() As String
            Get
                Return ResourceManager.GetString("frmDatiArticoloNuovo_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmDatiArticoloNuovo_003() As String
            Get
                Return ResourceManager.GetString("frmDatiArticoloNuovo_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmDatiArticoloNuovo_004() As String
            Get
                Return ResourceManager.GetString("frmDatiArticoloNuovo_004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmDesvar_001() As String
            Get
                Return ResourceManager.GetString("frmDesvar_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneKit_001() As String
            Get
                Return ResourceManager.GetString("frmGestioneKit_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneKit_002() As String
            Get
                Return ResourceManager.GetString("frmGestioneKit_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneKit_003() As String
            Get
                Return ResourceManager.GetString("frmGestioneKit_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneLingua_001() As String
            Get
                Return ResourceManager.GetString("frmGestioneLingua_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneLingua_002() As String
            Get
                Return ResourceManager.GetString("frmGestioneLingua_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneLingua_003() As String
            Get
                Return ResourceManager.GetString("frmGestioneLingua_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneModuliPDF_001() As String
            Get
                Return ResourceManager.GetString("frmGestioneModuliPDF_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneModuliPDF_002() As String
            Get
                Return ResourceManager.GetString("frmGestioneModuliPDF_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneModuliPDF_003() As String
            Get
                Return ResourceManager.GetString("frmGestioneModuliPDF_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneModuliPDF_004() As String
            Get
                Return ResourceManager.GetString("frmGestioneModuliPDF_004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmGestioneModuliPDF_005() As String
            Get
                Return ResourceManager.GetString("frmGestioneModuliPDF_005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneAnagrafica_001() As String
            Get
                Return ResourceManager.GetString("frmImportazioneAnagrafica_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneAnagrafica_002() As String
            Get
                Return ResourceManager.GetString("frmImportazioneAnagrafica_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_001() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_002() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_003() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_004() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_005() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_006() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_007() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_008() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_009() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_010() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_011() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_012() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_013() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_014() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImportazioneProduzione_015() As String
            Get
                Return ResourceManager.GetString("frmImportazioneProduzione_015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImpostazioni_001() As String
            Get
                Return ResourceManager.GetString("frmImpostazioni_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmImpostazioni_002() As String
            Get
                Return ResourceManager.GetString("frmImpostazioni_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmLingua_001() As String
            Get
                Return ResourceManager.GetString("frmLingua_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmLingua_002() As String
            Get
                Return ResourceManager.GetString("frmLingua_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmMain_ImportazioneFileLogoTerminata() As String
            Get
                Return ResourceManager.GetString("frmMain_ImportazioneFileLogoTerminata", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmMain_SegnalazioneErroreAutoUpdate() As String
            Get
                Return ResourceManager.GetString("frmMain_SegnalazioneErroreAutoUpdate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmMain_SegnalazioneErroreImport() As String
            Get
                Return ResourceManager.GetString("frmMain_SegnalazioneErroreImport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_001() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_002() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_003() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_004() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_005() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_006() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_007() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_008() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_009() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_010() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_011() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_012() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmStampaProduzione_013() As String
            Get
                Return ResourceManager.GetString("frmStampaProduzione_013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridUtils_001() As String
            Get
                Return ResourceManager.GetString("GridUtils_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallMain_001() As String
            Get
                Return ResourceManager.GetString("InstallMain_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallMain_002() As String
            Get
                Return ResourceManager.GetString("InstallMain_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione001() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione002() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione003() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione004() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione005() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione006() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione007() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione008() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione009() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione010() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione011() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione012() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione013() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione014() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione015() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione016() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione016", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione017() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione017", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione018() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione018", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione019() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione019", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione020() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione020", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione021() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione021", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione022() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione022", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione023() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione023", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione024() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione024", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione025() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione025", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione026() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione026", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione027() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione027", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione028() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione028", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione029() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione029", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione030() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione030", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione031() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione031", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione032() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione032", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione033() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione033", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione034() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione034", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione035() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione035", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione036() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione036", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione037() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione037", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintManager_segnalazione038() As String
            Get
                Return ResourceManager.GetString("PrintManager_segnalazione038", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_001() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_002() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_003() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_004() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_segnalazioni_001() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_segnalazioni_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_segnalazioni_002() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_segnalazioni_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_segnalazioni_003() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_segnalazioni_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_segnalazioni_004() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_segnalazioni_004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_segnalazioni_005() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_segnalazioni_005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProduzioneManager_segnalazioni_006() As String
            Get
                Return ResourceManager.GetString("ProduzioneManager_segnalazioni_006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DranetroArticoloMancaImpl_001() As String
            Get
                Return ResourceManager.GetString("DranetroArticoloMancaImpl_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DranetroImportManager_001() As String
            Get
                Return ResourceManager.GetString("DranetroImportManager_001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DranetroImportManager_002() As String
            Get
                Return ResourceManager.GetString("DranetroImportManager_002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DranetroImportManager_003() As String
            Get
                Return ResourceManager.GetString("DranetroImportManager_003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DranetroImportManager_004() As String
            Get
                Return ResourceManager.GetString("DranetroImportManager_004", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

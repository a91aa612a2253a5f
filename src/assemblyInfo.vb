Imports System.Reflection
Imports System.Runtime.InteropServices
Imports log4net.Config


' Le informazioni generali relative a un assembly sono controllate dal seguente 
' insieme di attributi. Modificare i valori di questi attributi per modificare 
' le informazioni associate a un assembly.

' Controllare i valori degli attributi dell'assembly
<Assembly: AssemblyTitle("stickerManager")> 
<Assembly: AssemblyDescription("SOFTWARE GESTIONE STICKER")> 
<Assembly: AssemblyCompany("EVDAFEN")> 
<Assembly: AssemblyProduct("stickerManager")> 
<Assembly: AssemblyCopyright("Copyright © EVDAFEN 2013")> 
<Assembly: AssemblyTrademark("")> 

<Assembly: ComVisible(False)> 

'Se il progetto viene esposto a COM, l'GUID che segue verrà utilizzato come ID della libreria dei tipi
<Assembly: Guid("9febf54d-55cc-44f8-8427-6a15dba44f10")> 

' Le informazioni sulla versione di un assembly sono costituite dai seguenti quattro valori:
'
'      VersioneMaggiore
'      VersioneMinore 
'      Numero build
'      Revisione
'

<Assembly: AssemblyVersion("1.2.0.20")> 
<Assembly: AssemblyFileVersion("1.2.0.20")> 

'Log4net
<Assembly: log4net.Config.XmlConfigurator(ConfigFile:="stickerManager.exe.config", Watch:=True)> 

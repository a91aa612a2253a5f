' Exposes the sticker database through a LINQ to SQL context: table properties for querying and
' tracking the mapped entity classes, and typed wrappers that call stored procedures. Every
' wrapper works the same way, passing its own MethodInfo and arguments to ExecuteMethodCall, which
' reads the Function and Parameter attributes to build the procedure call. Scalar wrappers return
' the procedure's integer return value, two of them also copy an output parameter back into a
' ByRef argument, and the rest return typed result sets. Entity changes made through the tables
' are only written when the caller submits the context's changes.
Option Explicit On
Option Strict Off

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions
Imports System.Reflection


''' <summary>
''' Declares the database name that the attribute mapping reports for this context; the server and
''' connection details come from whichever constructor is used.
''' </summary>
<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="StickerDB_EVDAFEN")> _
Public Class stickerDBDataContext
	Inherits System.Data.Linq.DataContext
	
	''' <summary>
	''' Attribute-based mapping built from the Table, Column and Function attributes on the entity
	''' classes and on this class; one shared instance serves every context created without an
	''' explicit mapping source.
	''' </summary>
	Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()
	
	''' <summary>
	''' Takes the connection string from the application settings entry stickerDBConnectionString,
	''' so changing that setting redirects every context built this way.
	''' </summary>
	Public Sub New()
		MyBase.New(My.MySettings.Default.stickerDBConnectionString, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As String)
		MyBase.New(connection, mappingSource)
	End Sub
	
	''' <summary>
	''' Uses an existing connection that the caller supplies; the context works over it instead of
	''' creating its own from a string.
	''' </summary>
	Public Sub New(ByVal connection As System.Data.IDbConnection)
		MyBase.New(connection, mappingSource)
	End Sub
	
	''' <summary>
	''' This overload and the next let the caller supply its own mapping source in place of the
	''' shared attribute mapping, for example an external mapping.
	''' </summary>
	Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	''' <summary>
	''' Each table property returns the context's table for that entity type; queries built on it
	''' are translated to SQL and run only when enumerated, and returned rows are tracked by this
	''' context.
	''' </summary>
	Public ReadOnly Property PrintPDF() As System.Data.Linq.Table(Of PrintPDF)
		Get
			Return Me.GetTable(Of PrintPDF)
		End Get
	End Property
	
	Public ReadOnly Property MappaCampi() As System.Data.Linq.Table(Of MappaCampi)
		Get
			Return Me.GetTable(Of MappaCampi)
		End Get
	End Property
	
	Public ReadOnly Property TraduzioneCampo() As System.Data.Linq.Table(Of TraduzioneCampo)
		Get
			Return Me.GetTable(Of TraduzioneCampo)
		End Get
	End Property
	
	Public ReadOnly Property CategoriaCampo() As System.Data.Linq.Table(Of CategoriaCampo)
		Get
			Return Me.GetTable(Of CategoriaCampo)
		End Get
	End Property
	
	Public ReadOnly Property TestiDesVar() As System.Data.Linq.Table(Of TestiDesVar)
		Get
			Return Me.GetTable(Of TestiDesVar)
		End Get
	End Property
	
	Public ReadOnly Property LingueDisponibili() As System.Data.Linq.Table(Of LingueDisponibili)
		Get
			Return Me.GetTable(Of LingueDisponibili)
		End Get
	End Property
	
	Public ReadOnly Property EstensioneArticolo() As System.Data.Linq.Table(Of EstensioneArticolo)
		Get
			Return Me.GetTable(Of EstensioneArticolo)
		End Get
	End Property
	
	Public ReadOnly Property Allegati() As System.Data.Linq.Table(Of Allegati)
		Get
			Return Me.GetTable(Of Allegati)
		End Get
	End Property
	
	Public ReadOnly Property GestioneLineeProd() As System.Data.Linq.Table(Of GestioneLineeProd)
		Get
			Return Me.GetTable(Of GestioneLineeProd)
		End Get
	End Property
	
	Public ReadOnly Property ProdTestataInvio() As System.Data.Linq.Table(Of ProdTestataInvio)
		Get
			Return Me.GetTable(Of ProdTestataInvio)
		End Get
	End Property
	
	Public ReadOnly Property Articolo() As System.Data.Linq.Table(Of Articolo)
		Get
			Return Me.GetTable(Of Articolo)
		End Get
	End Property
	
	Public ReadOnly Property ProdRiga() As System.Data.Linq.Table(Of ProdRiga)
		Get
			Return Me.GetTable(Of ProdRiga)
		End Get
	End Property
	
	Public ReadOnly Property ProdDettaglio() As System.Data.Linq.Table(Of ProdDettaglio)
		Get
			Return Me.GetTable(Of ProdDettaglio)
		End Get
	End Property
	
	Public ReadOnly Property PrintImmagine() As System.Data.Linq.Table(Of PrintImmagine)
		Get
			Return Me.GetTable(Of PrintImmagine)
		End Get
	End Property
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getContatore")>  _
	Public Function getContatore(<Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="NVarChar(50)")> ByVal tabella As String) As Integer
		' ExecuteMethodCall finds the procedure through the FunctionAttribute on the current
		' method, so the arguments must be passed in the same order as the declared parameters.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), tabella)
		' ReturnValue here is the procedure's integer return code, boxed as Object, and is
		' converted back to Integer.
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getTraduzioneCampo")>  _
	Public Function getTraduzioneCampo(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Tabella", DbType:="NVarChar(50)")> ByVal tabella As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Campo", DbType:="NVarChar(50)")> ByVal campo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Lingua", DbType:="NVarChar(50)")> ByVal lingua As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Traduzione", DbType:="NVarChar(50)")> ByRef traduzione As String) As Integer
		' The current value of traduzione is sent as the input value of the fourth parameter, and
		' the procedure may overwrite it as an output.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), tabella, campo, lingua, traduzione)
		' GetParameterValue uses zero-based positions in the declared list: tabella is 0, campo 1,
		' lingua 2, traduzione 3, so index 3 reads back the Traduzione output into the ByRef
		' argument.
		traduzione = CType(result.GetParameterValue(3),String)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getMatricola")>  _
	Public Function getMatricola(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="ChiaveArticolo", DbType:="NVarChar(50)")> ByVal chiaveArticolo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="NumeroSettimana", DbType:="Int")> ByVal numeroSettimana As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Anno", DbType:="NVarChar(4)")> ByVal anno As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="NumeroDiMatricole", DbType:="Int")> ByVal numeroDiMatricole As System.Nullable(Of Integer)) As Integer
		' Nullable arguments that are Nothing are sent as SQL NULL, so a caller can leave
		' NumeroSettimana or NumeroDiMatricole unset instead of passing zero.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), chiaveArticolo, numeroSettimana, anno, numeroDiMatricole)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.cancellaPrintPDF")>  _
	Public Function cancellaPrintPDF(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDUtente", DbType:="Int")> ByVal iDUtente As System.Nullable(Of Integer)) As Integer
		' IDUtente is the only argument; the integer result is the procedure's return code, not a
		' result set.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), iDUtente)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getModuliProduzione")>  _
	Public Function getModuliProduzione(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="CampoModulo", DbType:="NVarChar(50)")> ByVal campoModulo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDUtente", DbType:="Int")> ByVal iDUtente As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="CampoIDProduzione", DbType:="NVarChar(50)")> ByVal campoIDProduzione As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDProduzione", DbType:="NVarChar(50)")> ByVal iDProduzione As String) As ISingleResult(Of getModuliProduzioneResult)
		' The returned ISingleResult streams rows mapped to getModuliProduzioneResult and can be
		' enumerated only once, so callers that need the rows more than once must copy them into a
		' list first.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), campoModulo, iDUtente, campoIDProduzione, iDProduzione)
		Return CType(result.ReturnValue,ISingleResult(Of getModuliProduzioneResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getRigheGruppoStampaProduzione")>  _
	Public Function getRigheGruppoStampaProduzione(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDUtente", DbType:="Int")> ByVal iDUtente As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDProduzione", DbType:="NVarChar(50)")> ByVal iDProduzione As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Stabilimento", DbType:="NVarChar(50)")> ByVal stabilimento As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Linea", DbType:="NVarChar(50)")> ByVal linea As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Anno", DbType:="NVarChar(50)")> ByVal anno As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Settimana", DbType:="NVarChar(50)")> ByVal settimana As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="FormatoModulo", DbType:="NVarChar(5)")> ByVal formatoModulo As String) As ISingleResult(Of getRigheGruppoStampaProduzioneResult)
		' Unlike getMatricola, the year and week are passed here as NVarChar(50) strings and
		' FormatoModulo is limited to NVarChar(5), so callers convert numeric values to text
		' before calling.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), iDUtente, iDProduzione, stabilimento, linea, anno, settimana, formatoModulo)
		Return CType(result.ReturnValue,ISingleResult(Of getRigheGruppoStampaProduzioneResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getAllegatiArticolo")>  _
	Public Function getAllegatiArticolo(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="ChiaveArticolo", DbType:="NVarChar(50)")> ByVal chiaveArticolo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TipoAllegato", DbType:="NVarChar(255)")> ByVal tipoAllegato As String) As ISingleResult(Of getAllegatiArticoloResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), chiaveArticolo, tipoAllegato)
		Return CType(result.ReturnValue,ISingleResult(Of getAllegatiArticoloResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getGestioneLineeProd")>  _
	Public Function getGestioneLineeProd(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDUtente", DbType:="Int")> ByVal iDUtente As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDProduzione", DbType:="Int")> ByVal iDProduzione As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="CodStabilimento", DbType:="NVarChar(50)")> ByVal codStabilimento As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Stabilimento", DbType:="NVarChar(50)")> ByVal stabilimento As String) As ISingleResult(Of getGestioneLineeProdResult)
		' Here IDProduzione is declared as Int and passed as a nullable Integer, while
		' getModuliProduzione, getRigheGruppoStampaProduzione and getAllegatiProduzione take it as
		' NVarChar(50) text.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), iDUtente, iDProduzione, codStabilimento, stabilimento)
		Return CType(result.ReturnValue,ISingleResult(Of getGestioneLineeProdResult))
	End Function
	
	''' <summary>
	''' The FunctionAttribute, not the method name, selects the procedure, so getCampo calls
	''' dbo.getCampoTraduzione; its parameters match getTraduzioneCampo but with Traduzione as an
	''' input and Campo as the output in position 3.
	''' </summary>
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getCampoTraduzione")>  _
	Public Function getCampo(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Tabella", DbType:="NVarChar(50)")> ByVal tabella As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Traduzione", DbType:="NVarChar(50)")> ByVal traduzione As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Lingua", DbType:="NVarChar(50)")> ByVal lingua As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Campo", DbType:="NVarChar(50)")> ByRef campo As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), tabella, traduzione, lingua, campo)
		' As in getTraduzioneCampo, index 3 is the fourth declared parameter, here Campo, and its
		' output value replaces the caller's ByRef argument.
		campo = CType(result.GetParameterValue(3),String)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getAllegatiProduzione")>  _
	Public Function getAllegatiProduzione(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="CampoArticolo", DbType:="NVarChar(50)")> ByVal campoArticolo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="CampoPadre", DbType:="NVarChar(50)")> ByVal campoPadre As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDUtente", DbType:="Int")> ByVal iDUtente As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="CampoIDProduzione", DbType:="NVarChar(50)")> ByVal campoIDProduzione As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDProduzione", DbType:="NVarChar(50)")> ByVal iDProduzione As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="CampoLinea", DbType:="NVarChar(50)")> ByVal campoLinea As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TipoAllegato", DbType:="NVarChar(255)")> ByVal tipoAllegato As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Linee", DbType:="NVarChar(MAX)")> ByVal linee As String) As ISingleResult(Of getAllegatiProduzioneResult)
		' Linee is declared NVarChar(MAX) and sent as a single string, so the caller combines any
		' set of lines into one value before calling.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), campoArticolo, campoPadre, iDUtente, campoIDProduzione, iDProduzione, campoLinea, tipoAllegato, linee)
		Return CType(result.ReturnValue,ISingleResult(Of getAllegatiProduzioneResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.setMatricolaSeMinore")>  _
	Public Function setMatricolaSeMinore(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="ChiaveArticolo", DbType:="NVarChar(50)")> ByVal chiaveArticolo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="NumeroSettimana", DbType:="Int")> ByVal numeroSettimana As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Anno", DbType:="NVarChar(4)")> ByVal anno As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="MatricolaMassima", DbType:="Int")> ByVal matricolaMassima As System.Nullable(Of Integer)) As Integer
		' Same argument layout as getMatricola except that the last value is MatricolaMassima;
		' only the integer return code comes back.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), chiaveArticolo, numeroSettimana, anno, matricolaMassima)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getGruppiStampaProduzione")>  _
	Public Function getGruppiStampaProduzione(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDUtente", DbType:="Int")> ByVal iDUtente As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IDProduzione", DbType:="Int")> ByVal iDProduzione As System.Nullable(Of Integer)) As ISingleResult(Of getGruppiStampaProduzioneResult)
		' Both identifiers are nullable integers, and the rows come back as a one-pass
		' getGruppiStampaProduzioneResult sequence.
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), iDUtente, iDProduzione)
		Return CType(result.ReturnValue,ISingleResult(Of getGruppiStampaProduzioneResult))
	End Function
End Class

Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.EstensioneArticolo")>  _
Partial Public Class EstensioneArticolo
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private _ChiaveArticolo As String
	
	Private _E001 As String
	
	Private _E002 As String
	
	Private _E003 As String
	
	Private _E004 As String
	
	Private _E005 As String
	
	Private _E006 As String
	
	Private _E007 As String
	
	Private _E008 As String
	
	Private _E009 As String
	
	Private _E010 As String
	
	Private _Stato As String
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChiaveArticolo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property ChiaveArticolo() As String
		Get
			Return Me._ChiaveArticolo
		End Get
		Set
			If (Not (String.Equals(Me._ChiaveArticolo, value) = true)) Then
				Me.SendPropertyChanging
				Me._ChiaveArticolo = value
				Me.SendPropertyChanged("ChiaveArticolo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E001", DbType:="NVarChar(50)")>  _
	Public Property E001() As String
		Get
			Return Me._E001
		End Get
		Set
			If (Not (String.Equals(Me._E001, value) = true)) Then
				Me.SendPropertyChanging
				Me._E001 = value
				Me.SendPropertyChanged("E001")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E002", DbType:="NVarChar(50)")>  _
	Public Property E002() As String
		Get
			Return Me._E002
		End Get
		Set
			If (Not (String.Equals(Me._E002, value) = true)) Then
				Me.SendPropertyChanging
				Me._E002 = value
				Me.SendPropertyChanged("E002")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E003", DbType:="NVarChar(50)")>  _
	Public Property E003() As String
		Get
			Return Me._E003
		End Get
		Set
			If (Not (String.Equals(Me._E003, value) = true)) Then
				Me.SendPropertyChanging
				Me._E003 = value
				Me.SendPropertyChanged("E003")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E004", DbType:="NVarChar(50)")>  _
	Public Property E004() As String
		Get
			Return Me._E004
		End Get
		Set
			If (Not (String.Equals(Me._E004, value) = true)) Then
				Me.SendPropertyChanging
				Me._E004 = value
				Me.SendPropertyChanged("E004")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E005", DbType:="NVarChar(50)")>  _
	Public Property E005() As String
		Get
			Return Me._E005
		End Get
		Set
			If (Not (String.Equals(Me._E005, value) = true)) Then
				Me.SendPropertyChanging
				Me._E005 = value
				Me.SendPropertyChanged("E005")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E006", DbType:="NVarChar(50)")>  _
	Public Property E006() As String
		Get
			Return Me._E006
		End Get
		Set
			If (Not (String.Equals(Me._E006, value) = true)) Then
				Me.SendPropertyChanging
				Me._E006 = value
				Me.SendPropertyChanged("E006")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E007", DbType:="NVarChar(50)")>  _
	Public Property E007() As String
		Get
			Return Me._E007
		End Get
		Set
			If (Not (String.Equals(Me._E007, value) = true)) Then
				Me.SendPropertyChanging
				Me._E007 = value
				Me.SendPropertyChanged("E007")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E008", DbType:="NVarChar(50)")>  _
	Public Property E008() As String
		Get
			Return Me._E008
		End Get
		Set
			If (Not (String.Equals(Me._E008, value) = true)) Then
				Me.SendPropertyChanging
				Me._E008 = value
				Me.SendPropertyChanged("E008")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E009", DbType:="NVarChar(50)")>  _
	Public Property E009() As String
		Get
			Return Me._E009
		End Get
		Set
			If (Not (String.Equals(Me._E009, value) = true)) Then
				Me.SendPropertyChanging
				Me._E009 = value
				Me.SendPropertyChanged("E009")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E010", DbType:="NVarChar(50)")>  _
	Public Property E010() As String
		Get
			Return Me._E010
		End Get
		Set
			If (Not (String.Equals(Me._E010, value) = true)) Then
				Me.SendPropertyChanging
				Me._E010 = value
				Me.SendPropertyChanged("E010")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Stato", DbType:="NVarChar(50)")>  _
	Public Property Stato() As String
		Get
			Return Me._Stato
		End Get
		Set
			If (Not (String.Equals(Me._Stato, value) = true)) Then
				Me.SendPropertyChanging
				Me._Stato = value
				Me.SendPropertyChanged("Stato")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Allegati")>  _
Partial Public Class Allegati
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private _UserIns As String
	
	Private _DataIns As Date
	
	Private _UserMod As String
	
	Private _DataMod As System.Nullable(Of Date)
	
	Private _Stato As String
	
	Private _ID As Integer
	
	Private _ChiaveArticolo As String
	
	Private _NomeDoc As String
	
	Private _TipoDoc As String
	
	Private _LinguaDoc As String
	
	Private _RevisioneDoc As String
	
	Private _PathDoc As String
	
	Private _StatoDoc As System.Nullable(Of Double)
	
	Private _Copie As System.Nullable(Of Integer)
	
	Private _Sequenza As System.Nullable(Of Integer)
	
	Private _Note As String
	
	Private _NumeroDoc As String
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserIns", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property UserIns() As String
		Get
			Return Me._UserIns
		End Get
		Set
			If (Not (String.Equals(Me._UserIns, value) = true)) Then
				Me.SendPropertyChanging
				Me._UserIns = value
				Me.SendPropertyChanged("UserIns")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataIns", DbType:="DateTime NOT NULL")>  _
	Public Property DataIns() As Date
		Get
			Return Me._DataIns
		End Get
		Set
			If ((Me._DataIns = value)  _
						=  false) Then
				Me.SendPropertyChanging
				Me._DataIns = value
				Me.SendPropertyChanged("DataIns")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserMod", DbType:="NVarChar(50)")>  _
	Public Property UserMod() As String
		Get
			Return Me._UserMod
		End Get
		Set
			If (Not (String.Equals(Me._UserMod, value) = true)) Then
				Me.SendPropertyChanging
				Me._UserMod = value
				Me.SendPropertyChanged("UserMod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataMod", DbType:="DateTime")>  _
	Public Property DataMod() As System.Nullable(Of Date)
		Get
			Return Me._DataMod
		End Get
		Set
			If (_DataMod.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DataMod = value
				Me.SendPropertyChanged("DataMod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Stato", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property Stato() As String
		Get
			Return Me._Stato
		End Get
		Set
			If (Not (String.Equals(Me._Stato, value) = true)) Then
				Me.SendPropertyChanging
				Me._Stato = value
				Me.SendPropertyChanged("Stato")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property ID() As Integer
		Get
			Return Me._ID
		End Get
		Set
			If ((Me._ID = value)  _
						=  false) Then
				Me.SendPropertyChanging
				Me._ID = value
				Me.SendPropertyChanged("ID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChiaveArticolo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property ChiaveArticolo() As String
		Get
			Return Me._ChiaveArticolo
		End Get
		Set
			If (Not (String.Equals(Me._ChiaveArticolo, value) = true)) Then
				Me.SendPropertyChanging
				Me._ChiaveArticolo = value
				Me.SendPropertyChanged("ChiaveArticolo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NomeDoc", DbType:="NVarChar(255)")>  _
	Public Property NomeDoc() As String
		Get
			Return Me._NomeDoc
		End Get
		Set
			If (Not (String.Equals(Me._NomeDoc, value) = true)) Then
				Me.SendPropertyChanging
				Me._NomeDoc = value
				Me.SendPropertyChanged("NomeDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TipoDoc", DbType:="NVarChar(255)")>  _
	Public Property TipoDoc() As String
		Get
			Return Me._TipoDoc
		End Get
		Set
			If (Not (String.Equals(Me._TipoDoc, value) = true)) Then
				Me.SendPropertyChanging
				Me._TipoDoc = value
				Me.SendPropertyChanged("TipoDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LinguaDoc", DbType:="NVarChar(255)")>  _
	Public Property LinguaDoc() As String
		Get
			Return Me._LinguaDoc
		End Get
		Set
			If (Not (String.Equals(Me._LinguaDoc, value) = true)) Then
				Me.SendPropertyChanging
				Me._LinguaDoc = value
				Me.SendPropertyChanged("LinguaDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RevisioneDoc", DbType:="NVarChar(255)")>  _
	Public Property RevisioneDoc() As String
		Get
			Return Me._RevisioneDoc
		End Get
		Set
			If (Not (String.Equals(Me._RevisioneDoc, value) = true)) Then
				Me.SendPropertyChanging
				Me._RevisioneDoc = value
				Me.SendPropertyChanged("RevisioneDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PathDoc", DbType:="NVarChar(255)")>  _
	Public Property PathDoc() As String
		Get
			Return Me._PathDoc
		End Get
		Set
			If (Not (String.Equals(Me._PathDoc, value) = true)) Then
				Me.SendPropertyChanging
				Me._PathDoc = value
				Me.SendPropertyChanged("PathDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StatoDoc", DbType:="Float")>  _
	Public Property StatoDoc() As System.Nullable(Of Double)
		Get
			Return Me._StatoDoc
		End Get
		Set
			If (_StatoDoc.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._StatoDoc = value
				Me.SendPropertyChanged("StatoDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Copie", DbType:="Int")>  _
	Public Property Copie() As System.Nullable(Of Integer)
		Get
			Return Me._Copie
		End Get
		Set
			If (_Copie.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Copie = value
				Me.SendPropertyChanged("Copie")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sequenza", DbType:="Int")>  _
	Public Property Sequenza() As System.Nullable(Of Integer)
		Get
			Return Me._Sequenza
		End Get
		Set
			If (_Sequenza.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Sequenza = value
				Me.SendPropertyChanged("Sequenza")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Note", DbType:="NVarChar(255)")>  _
	Public Property Note() As String
		Get
			Return Me._Note
		End Get
		Set
			If (Not (String.Equals(Me._Note, value) = true)) Then
				Me.SendPropertyChanging
				Me._Note = value
				Me.SendPropertyChanged("Note")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumeroDoc", DbType:="NVarChar(50)")>  _
	Public Property NumeroDoc() As String
		Get
			Return Me._NumeroDoc
		End Get
		Set
			If (Not (String.Equals(Me._NumeroDoc, value) = true)) Then
				Me.SendPropertyChanging
				Me._NumeroDoc = value
				Me.SendPropertyChanged("NumeroDoc")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.GestioneLineeProd")>  _
Partial Public Class GestioneLineeProd
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private _UserIns As String
	
	Private _DataIns As Date
	
	Private _UserMod As String
	
	Private _DataMod As System.Nullable(Of Date)
	
	Private _Stabilimento As String
	
	Private _Linea As String
	
	Private _stampaSchemi As System.Nullable(Of Boolean)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserIns", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property UserIns() As String
		Get
			Return Me._UserIns
		End Get
		Set
			If (Not (String.Equals(Me._UserIns, value) = true)) Then
				Me.SendPropertyChanging
				Me._UserIns = value
				Me.SendPropertyChanged("UserIns")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataIns", DbType:="DateTime NOT NULL")>  _
	Public Property DataIns() As Date
		Get
			Return Me._DataIns
		End Get
		Set
			If ((Me._DataIns = value)  _
						=  false) Then
				Me.SendPropertyChanging
				Me._DataIns = value
				Me.SendPropertyChanged("DataIns")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserMod", DbType:="NVarChar(50)")>  _
	Public Property UserMod() As String
		Get
			Return Me._UserMod
		End Get
		Set
			If (Not (String.Equals(Me._UserMod, value) = true)) Then
				Me.SendPropertyChanging
				Me._UserMod = value
				Me.SendPropertyChanged("UserMod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataMod", DbType:="DateTime")>  _
	Public Property DataMod() As System.Nullable(Of Date)
		Get
			Return Me._DataMod
		End Get
		Set
			If (_DataMod.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DataMod = value
				Me.SendPropertyChanged("DataMod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Stabilimento", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property Stabilimento() As String
		Get
			Return Me._Stabilimento
		End Get
		Set
			If (Not (String.Equals(Me._Stabilimento, value) = true)) Then
				Me.SendPropertyChanging
				Me._Stabilimento = value
				Me.SendPropertyChanged("Stabilimento")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Linea", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property Linea() As String
		Get
			Return Me._Linea
		End Get
		Set
			If (Not (String.Equals(Me._Linea, value) = true)) Then
				Me.SendPropertyChanging
				Me._Linea = value
				Me.SendPropertyChanged("Linea")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_stampaSchemi", DbType:="Bit")>  _
	Public Property stampaSchemi() As System.Nullable(Of Boolean)
		Get
			Return Me._stampaSchemi
		End Get
		Set
			If (_stampaSchemi.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._stampaSchemi = value
				Me.SendPropertyChanged("stampaSchemi")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.ProdTestataInvio")>  _
Partial Public Class ProdTestataInvio
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private _IDStabilimento As String
	
	Private _IDProduzione As Integer
	
	Private _TotRighe As Integer
	
	Private _Anno As String
	
	Private _Settimana As String
	
	Private _Utente As String
	
	Private _DataPrimoInvio As System.Nullable(Of Date)
	
	Private _UserIns As String
	
	Private _DataIns As Date
	
	Private _UserMod As String
	
	Private _DataMod As System.Nullable(Of Date)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDStabilimento", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property IDStabilimento() As String
		Get
			Return Me._IDStabilimento
		End Get
		Set
			If (Not (String.Equals(Me._IDStabilimento, value) = true)) Then
				Me.SendPropertyChanging
				Me._IDStabilimento = value
				Me.SendPropertyChanged("IDStabilimento")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDProduzione", DbType:="Int NOT NULL", IsPrimaryKey:=true)>  _
	Public Property IDProduzione() As Integer
		Get
			Return Me._IDProduzione
		End Get
		Set
			If ((Me._IDProduzione = value)  _
						=  false) Then
				Me.SendPropertyChanging
				Me._IDProduzione = value
				Me.SendPropertyChanged("IDProduzione")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotRighe", DbType:="Int NOT NULL")>  _
	Public Property TotRighe() As Integer
		Get
			Return Me._TotRighe
		End Get
		Set
			If ((Me._TotRighe = value)  _
						=  false) Then
				Me.SendPropertyChanging
				Me._TotRighe = value
				Me.SendPropertyChanged("TotRighe")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anno", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property Anno() As String
		Get
			Return Me._Anno
		End Get
		Set
			If (Not (String.Equals(Me._Anno, value) = true)) Then
				Me.SendPropertyChanging
				Me._Anno = value
				Me.SendPropertyChanged("Anno")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Settimana", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property Settimana() As String
		Get
			Return Me._Settimana
		End Get
		Set
			If (Not (String.Equals(Me._Settimana, value) = true)) Then
				Me.SendPropertyChanging
				Me._Settimana = value
				Me.SendPropertyChanged("Settimana")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Utente", DbType:="NVarChar(50)")>  _
	Public Property Utente() As String
		Get
			Return Me._Utente
		End Get
		Set
			If (Not (String.Equals(Me._Utente, value) = true)) Then
				Me.SendPropertyChanging
				Me._Utente = value
				Me.SendPropertyChanged("Utente")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataPrimoInvio", DbType:="SmallDateTime")>  _
	Public Property DataPrimoInvio() As System.Nullable(Of Date)
		Get
			Return Me._DataPrimoInvio
		End Get
		Set
			If (_DataPrimoInvio.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DataPrimoInvio = value
				Me.SendPropertyChanged("DataPrimoInvio")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserIns", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property UserIns() As String
		Get
			Return Me._UserIns
		End Get
		Set
			If (Not (String.Equals(Me._UserIns, value) = true)) Then
				Me.SendPropertyChanging
				Me._UserIns = value
				Me.SendPropertyChanged("UserIns")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataIns", DbType:="SmallDateTime NOT NULL")>  _
	Public Property DataIns() As Date
		Get
			Return Me._DataIns
		End Get
		Set
			If ((Me._DataIns = value)  _
						=  false) Then
				Me.SendPropertyChanging
				Me._DataIns = value
				Me.SendPropertyChanged("DataIns")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserMod", DbType:="NVarChar(50)")>  _
	Public Property UserMod() As String
		Get
			Return Me._UserMod
		End Get
		Set
			If (Not (String.Equals(Me._UserMod, value) = true)) Then
				Me.SendPropertyChanging
				Me._UserMod = value
				Me.SendPropertyChanged("UserMod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataMod", DbType:="SmallDateTime")>  _
	Public Property DataMod() As System.Nullable(Of Date)
		Get
			Return Me._DataMod
		End Get
		Set
			If (_DataMod.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DataMod = value
				Me.SendPropertyChanged("DataMod")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

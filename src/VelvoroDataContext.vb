' A LINQ to SQL DataContext over the StickerDB_Velvoro database, exposing three tables: production
' orders as ProduzioniVelvoro objects, plus the XML_BOX and XML_BURNER rows. Objects read through
' one instance are tracked by that instance until SubmitChanges writes their edits back.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Imports System.Linq.Expressions
<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="StickerDB_Velvoro")>  _
Public Class VelvoroDataContext
    Inherits Global.System.Data.Linq.DataContext
    
    ''' <summary>
    ''' Created once and shared by every context that does not supply its own mapping source, so the
    ''' attribute mapping is built a single time.
    ''' </summary>
    Private Shared mappingSource As Global.System.Data.Linq.Mapping.MappingSource = New Global.System.Data.Linq.Mapping.AttributeMappingSource
    
    Public Sub New()
        ' Reads StickerDB_VelvoroConnectionString from application settings, not
        ' stickerDBConnectionString.
        MyBase.New(My.MySettings.Default.StickerDB_VelvoroConnectionString, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
    End Sub
    
    ''' <summary>
    ''' The mappingSource parameter hides the shared field, so the caller's mapping is used instead
    ''' of the shared one.
    ''' </summary>
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public ReadOnly Property ProduzioniVelvoro() As System.Data.Linq.Table(Of ProduzioniVelvoro)
        Get
            ' GetTable caches per type inside the context, so repeated reads of this property on
            ' one instance return the same Table object.
            Return Me.GetTable(Of ProduzioniVelvoro)
        End Get
    End Property
    
    Public ReadOnly Property XML_BOX() As System.Data.Linq.Table(Of XML_BOX)
        Get
            Return Me.GetTable(Of XML_BOX)
        End Get
    End Property
    
    Public ReadOnly Property XML_BURNER() As System.Data.Linq.Table(Of XML_BURNER)
        Get
            Return Me.GetTable(Of XML_BURNER)
        End Get
    End Property
End Class

' Maps one row of the dbo.GestionaleStabilimento table to an object that LINQ to SQL can query,
' track and write back, with four required string columns and IDStabilimento as the primary key.
' Each property setter follows the same sequence: compare the new value with the stored one, raise
' PropertyChanging, assign the backing field, then raise PropertyChanged with the property's name.
' A data context tracking this entity listens for the changing event to save the original state
' before the field moves. Keeping that order in any new column property keeps change detection and
' the generated UPDATE correct.
Option Strict Off
Option Explicit On

Imports System.Data.Linq.Mapping
Imports System.ComponentModel

#Region " Classe GestionaleStabilimento "
<Table(Name:="dbo.GestionaleStabilimento")> _
Public Class GestionaleStabilimento
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name is reused for every changing notification,
    ''' so no allocation happens per set; listeners therefore cannot tell from the arguments which
    ''' property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)


#Region "Base Property"
    Private _IDStabilimento As String
    ''' <summary>
    ''' The Storage name tells LINQ to SQL to read and write the private field directly when
    ''' materializing rows, bypassing this setter and its notifications; the key also gives the row
    ''' its identity inside a data context.
    ''' </summary>
    <Column(Storage:="_IDStabilimento", DbType:="NVarChar(50) NOT NULL", IsPrimaryKey:=True, CanBeNull:=False)> _
    Public Property IDStabilimento() As String
        Get
            Return Me._IDStabilimento
        End Get
        Set(ByVal value As String)
            ' String.Equals on two strings is an ordinal, case-sensitive comparison that accepts
            ' Nothing, so replacing "abc" with "ABC" raises both events, while assigning Nothing
            ' over Nothing raises none.
            If (String.Equals(Me._IDStabilimento, value) = False) Then
                ' This is raised before the field changes so a listener can still capture the old
                ' value.
                Me.SendPropertyChanging()
                Me._IDStabilimento = value
                Me.SendPropertyChanged("IDStabilimento")
            End If
        End Set
    End Property

    Private _CodiceGestionale As String
    <Column(Storage:="_CodiceGestionale", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property CodiceGestionale() As String
        Get
            Return Me._CodiceGestionale
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CodiceGestionale, value) = False) Then
                Me.SendPropertyChanging()
                Me._CodiceGestionale = value
                Me.SendPropertyChanged("CodiceGestionale")
            End If
        End Set
    End Property

    Private _PathFile As String
    <Column(Storage:="_PathFile", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property PathFile() As String
        Get
            Return Me._PathFile
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._PathFile, value) = False) Then
                Me.SendPropertyChanging()
                Me._PathFile = value
                Me.SendPropertyChanged("PathFile")
            End If
        End Set
    End Property

    Private _TipoOrdine As String
    <Column(Storage:="_TipoOrdine", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property TipoOrdine() As String
        Get
            Return Me._TipoOrdine
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TipoOrdine, value) = False) Then
                Me.SendPropertyChanging()
                Me._TipoOrdine = value
                Me.SendPropertyChanged("TipoOrdine")
            End If
        End Set
    End Property


#End Region

#Region "Inotifiable Property"

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden delegate field VB creates for the event; when nobody
        ' has subscribed the notification is skipped.
        If ((Not (Me.PropertyChangingEvent) Is Nothing)) Then

            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Being Overridable, a derived class can intercept or extend both notifications without
    ''' touching every property setter.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)) Then

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

#End Region

End Class
#End Region

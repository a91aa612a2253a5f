' The table adapter frmGestioneKit uses for StickerDB_ForniDataSet.GestionaleKit.
Imports System.Data.SqlClient

Namespace StickerDB_ForniDataSetTableAdapters

    ''' <summary>
    ''' Reads and writes dbo.GestionaleKit (key IDStabilimento + CodiceKitCliente) for the typed table.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class GestionaleKitTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Created on first use by the Adapter property, so it stays Nothing until Fill or Update
        ''' runs; Dispose relies on that check.
        ''' </summary>
        Private _adapter As SqlDataAdapter
        ''' <summary>
        ''' Defaults to True, so each Fill replaces the table's rows unless a caller turns it off.
        ''' </summary>
        Private _clearBeforeFill As Boolean = True

        ''' <summary>When True, Fill empties the table before loading it.</summary>
        Public Property ClearBeforeFill() As Boolean
            Get
                Return _clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                _clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' The adapter and its four commands are built once, on first access, so the connection
        ''' string is read only when Fill or Update first runs.
        ''' </summary>
        Private ReadOnly Property Adapter() As SqlDataAdapter
            Get
                If _adapter Is Nothing Then
                    InitAdapter()
                End If
                Return _adapter
            End Get
        End Property

        Private Sub InitAdapter()
            ' All four commands share this one connection; the data adapter opens a closed
            ' connection for each Fill or Update and closes it again afterwards.
            Dim connessione As New SqlConnection(My.Settings.stickerDBConnectionString)
            _adapter = New SqlDataAdapter()

            _adapter.SelectCommand = New SqlCommand( _
                "SELECT [IDStabilimento], [CodiceKitCliente], [CodiceKit], [CodiceKitInEsaurimento] FROM [dbo].[GestionaleKit]", connessione)

            _adapter.InsertCommand = New SqlCommand( _
                "INSERT INTO [dbo].[GestionaleKit] ([IDStabilimento], [CodiceKitCliente], [CodiceKit], [CodiceKitInEsaurimento]) " & _
                "VALUES (@IDStabilimento, @CodiceKitCliente, @CodiceKit, @CodiceKitInEsaurimento)", connessione)
            ' Insert binds every column to the row's current values.
            AggiungiValori(_adapter.InsertCommand)

            _adapter.UpdateCommand = New SqlCommand( _
                "UPDATE [dbo].[GestionaleKit] SET [IDStabilimento] = @IDStabilimento, [CodiceKitCliente] = @CodiceKitCliente, " & _
                "[CodiceKit] = @CodiceKit, [CodiceKitInEsaurimento] = @CodiceKitInEsaurimento " & _
                "WHERE [IDStabilimento] = @Original_IDStabilimento AND [CodiceKitCliente] = @Original_CodiceKitCliente", connessione)
            AggiungiValori(_adapter.UpdateCommand)
            ' The WHERE clause matches on the key as it was loaded (the Original version), so an
            ' edited key still finds its stored row. For example, changing CodiceKitCliente from
            ' K1 to K2 updates the row stored as K1.
            AggiungiChiaveOriginale(_adapter.UpdateCommand)

            _adapter.DeleteCommand = New SqlCommand( _
                "DELETE FROM [dbo].[GestionaleKit] " & _
                "WHERE [IDStabilimento] = @Original_IDStabilimento AND [CodiceKitCliente] = @Original_CodiceKitCliente", connessione)
            ' A deleted row has no current values, so the key must be read from its Original
            ' version.
            AggiungiChiaveOriginale(_adapter.DeleteCommand)
        End Sub

        Private Shared Sub AggiungiValori(ByVal comando As SqlCommand)
            For Each colonna As String In New String() {"IDStabilimento", "CodiceKitCliente", "CodiceKit", "CodiceKitInEsaurimento"}
                ' Each column is bound as NVarChar(50), and the source column name ties each
                ' parameter to the DataRow column of the same name.
                comando.Parameters.Add(New SqlParameter("@" & colonna, SqlDbType.NVarChar, 50, colonna))
            Next
        End Sub

        Private Shared Sub AggiungiChiaveOriginale(ByVal comando As SqlCommand)
            For Each colonna As String In New String() {"IDStabilimento", "CodiceKitCliente"}
                Dim parametro As New SqlParameter("@Original_" & colonna, SqlDbType.NVarChar, 50, colonna)
                parametro.SourceVersion = DataRowVersion.Original
                comando.Parameters.Add(parametro)
            Next
        End Sub

        ''' <summary>Loads every GestionaleKit row into dataTable; returns the number of rows read.</summary>
        Public Overridable Function Fill(ByVal dataTable As StickerDB_ForniDataSet.GestionaleKitDataTable) As Integer
            ' When ClearBeforeFill is False, the rows read are added to those already in the
            ' table.
            If ClearBeforeFill Then
                dataTable.Clear()
            End If
            ' Returns the number of rows read, which is 0 when the database table is empty.
            Return Adapter.Fill(dataTable)
        End Function

        ''' <summary>Writes the added, changed and deleted rows of dataTable; returns the rows written.</summary>
        Public Overridable Function Update(ByVal dataTable As StickerDB_ForniDataSet.GestionaleKitDataTable) As Integer
            ' An update or delete that affects 0 rows raises DBConcurrencyException from the data
            ' adapter.
            Return Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _adapter IsNot Nothing Then
                _adapter.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace

' Stand-in for SMO's Microsoft.SqlServer.Management.Common.ServerConnection, written for this
' project: the served SMO packages take Microsoft.Data.SqlClient connections, while the project
' passes System.Data.SqlClient ones. Only the members the project calls.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text

Namespace Microsoft.SqlServer.Management.Common

    Public Class ServerConnection

        Private ReadOnly connection As SqlConnection

        Public Sub New(ByVal sqlConnection As SqlConnection)
            connection = sqlConnection
        End Sub

        ''' <summary>Runs the script's batches (separated by lines holding only GO, in any case) one after
        ''' the other on the connection given to New, opening it if closed (and closing it again after).
        ''' Returns the rows affected by all batches together, or -1 when no batch reported any.</summary>
        Public Function ExecuteNonQuery(ByVal sqlCommand As String) As Integer
            Dim total As Integer = -1
            Dim opened As Boolean = False
            If connection.State = ConnectionState.Closed Then
                connection.Open()
                opened = True
            End If
            Try
                For Each batch As String In SplitBatches(sqlCommand)
                    Using cmd As New SqlCommand(batch, connection)
                        cmd.CommandTimeout = 600
                        Dim n As Integer = cmd.ExecuteNonQuery()
                        If n >= 0 Then total = Math.Max(total, 0) + n
                    End Using
                Next
            Finally
                If opened Then connection.Close()
            End Try
            Return total
        End Function

        Private Shared Function SplitBatches(ByVal script As String) As List(Of String)
            Dim batches As New List(Of String)
            Dim current As New StringBuilder()
            For Each line As String In script.Replace(vbCrLf, vbLf).Split(ChrW(10))
                If String.Equals(line.Trim(), "GO", StringComparison.OrdinalIgnoreCase) Then
                    If current.ToString().Trim() <> "" Then batches.Add(current.ToString())
                    current.Length = 0
                Else
                    current.Append(line).Append(vbCrLf)
                End If
            Next
            If current.ToString().Trim() <> "" Then batches.Add(current.ToString())
            Return batches
        End Function

    End Class

End Namespace

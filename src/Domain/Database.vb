Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Friend Module Database
        ''' <summary>Reads the query's rows from the database that the ConnectionString setting names.</summary>
        Friend Function GetTable(ByVal sSql As String) As DataTable
            Dim dt As New DataTable()
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("ConnectionString").ConnectionString)
                Using da As New NpgsqlDataAdapter(sSql, con)
                    da.Fill(dt)
                End Using
            End Using
            Return dt
        End Function
    End Module
End Namespace

Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Runs a query on the database that the PharmacyStore connection string names.
    ''' </summary>
    Friend Module Database
        Public Function Fill(ByVal command As NpgsqlCommand) As DataTable
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
                command.Connection = connection
                Dim table As New DataTable
                Using adapter As New NpgsqlDataAdapter(command)
                    adapter.Fill(table)
                End Using
                Return table
            End Using
        End Function
    End Module
End Namespace

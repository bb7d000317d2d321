Imports System.Configuration
Imports Mono.Data.Sqlite

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Runs a query on the hospital database (connection string "Hospital" in Web.config).</summary>
    Friend Module DataAccess

        Friend Function GetTable(ByVal sql As String, ByVal parameters As Dictionary(Of String, Object)) As DataTable
            Using connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Hospital").ConnectionString)
                Using command As New SqliteCommand(sql, connection)
                    For Each parameter As KeyValuePair(Of String, Object) In parameters
                        command.Parameters.AddWithValue(parameter.Key, parameter.Value)
                    Next
                    Dim table As New DataTable
                    Using adapter As New SqliteDataAdapter(command)
                        adapter.Fill(table)
                    End Using
                    Return table
                End Using
            End Using
        End Function

        ''' <summary>The @code parameter of the lists that a non-empty code narrows to one row.</summary>
        Friend Function CodeParameter(ByVal code As String) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"@code", code & ""}}
        End Function

    End Module

End Namespace

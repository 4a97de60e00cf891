Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Runs the business classes' SQL against the database named by the FrontDesk connection string.</summary>
    Friend Module Db
        ''' <summary>
        ''' Each call opens its own connection from the FrontDesk connection string, binds the given
        ''' parameters, and fills a new DataTable. With no parameters the array is empty and nothing
        ''' is bound.
        ''' </summary>
        Friend Function Query(sql As String, ParamArray parameters() As NpgsqlParameter) As DataTable
            Dim dt As New DataTable
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("FrontDesk").ConnectionString)
                Using cmd As New NpgsqlCommand(sql, con)
                    cmd.Parameters.AddRange(parameters)
                    Using da As New NpgsqlDataAdapter(cmd)
                        ' Fill opens the closed connection itself and closes it again, so no
                        ' explicit Open is needed; the Using blocks then dispose the adapter,
                        ' command and connection.
                        da.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function
    End Module
End Namespace

Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ' Opens the connection that Web.config names and fills tables from parameterised SQL.
    Friend Class DataAccess
        ''' <summary>
        ''' Reads the "CAS" connection string on every call and returns the connection already open.
        ''' The caller owns it and must dispose it, as the Using blocks here and in
        ''' SaveSRMarkingData do.
        ''' </summary>
        Friend Shared Function OpenConnection() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function

        ''' <summary>
        ''' The names in params must match the @ names in sSql. The table is returned filled after
        ''' its connection has been disposed.
        ''' </summary>
        Friend Shared Function GetDataTable(ByVal sSql As String, ByVal ParamArray params() As NpgsqlParameter) As DataTable
            Dim dt As New DataTable()
            Using con As NpgsqlConnection = OpenConnection()
                Using cmd As New NpgsqlCommand(sSql, con)
                    cmd.Parameters.AddRange(params)
                    Using adapter As New NpgsqlDataAdapter(cmd)
                        adapter.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function
    End Class
End Namespace

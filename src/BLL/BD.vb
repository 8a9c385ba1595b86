Imports System.Configuration
Imports Npgsql

Namespace BLL

    ''' <summary>
    ''' The PostgreSQL database named by the "BD" connection string in web.config.
    ''' </summary>
    Friend Module BD

        ''' <summary>
        ''' Runs the SQL with the values passed as its parameters @p0, @p1, ... and returns the rows.
        ''' </summary>
        Function Tabela(ByVal sql As String, ByVal ParamArray valores() As Object) As DataTable
            Using ligacao As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("BD").ConnectionString)
                Dim comando As New NpgsqlCommand(sql, ligacao)
                For i As Integer = 0 To valores.Length - 1
                    comando.Parameters.AddWithValue("p" & i, valores(i))
                Next
                Dim dt As New DataTable
                Call New NpgsqlDataAdapter(comando).Fill(dt)
                Return dt
            End Using
        End Function

    End Module

End Namespace

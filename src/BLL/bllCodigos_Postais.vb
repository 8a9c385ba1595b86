Namespace BLL

    Public Class bllCodigos_Postais

        ''' <summary>
        ''' The country's postal codes that start with the text, with Codigo_Postal, Localidade and
        ''' Descricao = "Localidade (Codigo_Postal)".
        ''' </summary>
        Public Shared Function Ver_Codigos_Postais(ByVal pais As String, ByVal codigoPostal As String) As DataTable
            Return BD.Tabela("SELECT codigo_postal AS ""Codigo_Postal"", localidade AS ""Localidade"", localidade || ' (' || codigo_postal || ')' AS ""Descricao"" " &
                             "FROM codigos_postais WHERE pais = @p0 AND starts_with(codigo_postal, @p1) ORDER BY codigo_postal", pais, codigoPostal)
        End Function

    End Class

End Namespace

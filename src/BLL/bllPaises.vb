Imports Classes

Namespace BLL

    Public Class bllPaises

        ''' <summary>
        ''' Reads every country, ordered by name, and maps each row's pais and nome straight into a
        ''' clsPaises.
        ''' </summary>
        Public Shared Function Lista() As List(Of clsPaises)
            Return BD.Tabela("SELECT pais, nome FROM paises ORDER BY nome").AsEnumerable.
                Select(Function(r) New clsPaises With {.Pais = r("pais"), .Nome = r("nome")}).ToList
        End Function

        ''' <summary>
        ''' Gives the states of one country, ordered by name. A country with no rows in
        ''' paises_estados gives an empty list, not Nothing.
        ''' </summary>
        Public Shared Function Estados(ByVal pais As String) As List(Of PaisEstado)
            Return BD.Tabela("SELECT estado, nome FROM paises_estados WHERE pais = @p0 ORDER BY nome", pais).AsEnumerable.
                Select(Function(r) New PaisEstado With {.Estado = r("estado"), .Nome = r("nome")}).ToList
        End Function

    End Class

End Namespace

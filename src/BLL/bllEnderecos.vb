Imports Classes

Namespace BLL

    ''' <summary>
    ''' The clients' saved addresses (the address book).
    ''' </summary>
    Public Class bllEnderecos

        ''' <summary>
        ''' The id, as GUID text, of the client's saved address with that code; "" when there is none.
        ''' </summary>
        Public Shared Function VerEnderecoID(ByVal codigoEndereco As String, ByVal codigo As String) As String
            Dim dt = BD.Tabela("SELECT id::text FROM enderecos WHERE cliente = @p0 AND codigo = @p1", codigo, codigoEndereco)
            Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(0)))
        End Function

        Public Shared Function Ficha(ByVal codigo As String, ByVal id As Guid) As clsEnderecos
            Return Lista("cliente = @p0 AND id = @p1", codigo, id).FirstOrDefault
        End Function

        ''' <summary>
        ''' The client's saved addresses whose name holds the text, in any case.
        ''' </summary>
        Public Shared Function Pesquisa(ByVal codigo As String, ByVal texto As String) As List(Of clsEnderecos)
            Return Lista("cliente = @p0 AND strpos(lower(nome), lower(@p1)) > 0 ORDER BY nome", codigo, texto)
        End Function

        Private Shared Function Lista(ByVal condicao As String, ByVal ParamArray valores() As Object) As List(Of clsEnderecos)
            Return BD.Tabela("SELECT * FROM enderecos WHERE " & condicao, valores).AsEnumerable.Select(Function(r) New clsEnderecos With {
                .ID = r("id"), .Nome = r("nome"), .Contacto = r("contacto"), .Telefone = r("telefone"), .Morada1 = r("morada1"),
                .Morada2 = r("morada2"), .CodigoPostal = r("codigo_postal"), .Cidade = r("cidade"), .Pais = r("pais"),
                .USA_Estado = r("usa_estado"), .Email = r("email")}).ToList
        End Function

    End Class

End Namespace

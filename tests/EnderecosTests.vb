Imports System.Text.Json

''' <summary>The data source of EnderecoAutoComplete.</summary>
Public Class EnderecosTests

    <Fact>
    Public Sub Pesquisa_da_as_moradas_do_cliente_e_o_id_preenche_o_formulario()
        Dim n = Navegador.Entrar("1002", "senha2")
        ' The handler answers with a JSON array of label, value and id. The search ignores case,
        ' so the term ARM finds "Armazém Cascais".
        Dim lista = JsonSerializer.Deserialize(Of List(Of Dictionary(Of String, String)))(n.Abrir("cliente/enderecos.ashx?term=ARM").Pagina)
        Assert.Equal({"Armazém Cascais"}, lista.Select(Function(x) x("label")))
        ' Posts the chosen id into txtID with __EVENTTARGET naming that field, as a change
        ' postback would. The next assertion expects this to fill the form from the saved address.
        n.Abrir("cliente/registo_envios.aspx").Enviar("__EVENTTARGET", "ucMorada$txtID", "ucMorada$txtID", lista(0)("id"))
        Assert.Equal("Estrada da Malveira 12", n.Valor("ucMorada_txtMorada1"))
    End Sub

End Class

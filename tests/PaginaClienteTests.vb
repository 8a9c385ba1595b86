''' <summary>The client page: ucContacto, a blocked copy of it, and myTextbox.</summary>
Public Class PaginaClienteTests

    ''' <summary>
    ''' Client 1002, signed in and on the address page. Each test starts a fresh session.
    ''' </summary>
    Private Shared Function PaginaCliente() As Navegador
        Return Navegador.Entrar("1002", "senha2").Abrir("cliente/registo_envios.aspx")
    End Function

    ''' <summary>
    ''' Posts a new value for one ucMorada field and names that field as __EVENTTARGET, as an
    ''' auto-postback change would, so the control's change handling runs.
    ''' </summary>
    Private Shared Function Alterar(n As Navegador, campo As String, valor As String) As Navegador
        Return n.Enviar("__EVENTTARGET", "ucMorada$" & campo, "ucMorada$" & campo, valor)
    End Function

    <Fact>
    Public Sub Formulario_traz_os_dados_do_cliente_limpar_esvazia_e_importar_repoe()
        Dim n = PaginaCliente()
        Assert.Equal("Rua Augusta 100", n.Valor("ucMorada_txtMorada1"))
        ' PT is expected to be the selected country for this client's own address.
        Assert.Contains("<option selected=""selected"" value=""PT"">", n.Pagina)
        ' Clearing empties the address, and btnImportar then puts the signed-in client's own
        ' address back.
        Assert.Equal("", n.Clicar("ucMorada$btnOrigem_Limpar").Valor("ucMorada_txtMorada1"))
        Assert.Equal("Rua Augusta 100", n.Clicar("ucMorada$btnImportar").Valor("ucMorada_txtMorada1"))
    End Sub

    <Fact>
    Public Sub Estados_so_para_US_e_CA()
        Dim n = PaginaCliente()
        Assert.Contains("<option value=""NY"">New York</option>", Alterar(n, "txtPais", "US").Pagina)
        Assert.Contains("<option value=""ON"">Ontario</option>", Alterar(n, "txtPais", "CA").Pagina)
        ' For ES the state dropdown is not rendered at all, rather than rendered empty.
        Assert.DoesNotContain("ucMorada_cboEstado", Alterar(n, "txtPais", "ES").Pagina)
    End Sub

    <Fact>
    Public Sub Codigo_postal_preenche_a_localidade_ou_mostra_a_lista()
        ' The code 2750 fills the city directly with Cascais.
        Dim n = Alterar(PaginaCliente(), "txtCP", "2750")
        Assert.Equal("Cascais", n.Valor("ucMorada_txtCidade"))
        ' The code 1000 shows a list of labelled choices instead, and the city keeps its earlier
        ' value.
        Assert.Contains(">Lisboa (1000-260)</label>", Alterar(n, "txtCP", "1000").Pagina)
        Assert.Equal("Cascais", n.Valor("ucMorada_txtCidade"))
        ' Posts the third radio (index 2), whose value is 1000-260. This copies that code and its
        ' locality into the form.
        n.Enviar("__EVENTTARGET", "ucMorada$rbCPs$2", "ucMorada$rbCPs", "1000-260")
        Assert.Equal("1000-260", n.Valor("ucMorada_txtCP"))
        Assert.Equal("Lisboa", n.Valor("ucMorada_txtCidade"))
    End Sub

    <Fact>
    Public Sub Codigo_de_morada_guardada_preenche_o_formulario()
        ' The code XX is expected to leave the client's own address in place. The code NY then
        ' loads a saved US address together with its country and state.
        Dim n = Alterar(PaginaCliente(), "txtCodigo", "XX")
        Assert.Equal("Rua Augusta 100", n.Valor("ucMorada_txtMorada1"))
        Alterar(n, "txtCodigo", "NY")
        Assert.Equal("350 Fifth Avenue Suite 2100", n.Valor("ucMorada_txtMorada1"))
        Assert.Contains("<option selected=""selected"" value=""US"">", n.Pagina)
        Assert.Contains("<option selected=""selected"" value=""NY"">", n.Pagina)
    End Sub

    <Fact>
    Public Sub Copiar_mostra_a_morada_bloqueada_e_o_valor_decimal()
        ' The line is 100 characters with no space. The assertion expects the blocked copy to show
        ' a space after the 70th character.
        Dim morada = New String("a"c, 70) & New String("b"c, 30)
        ' Posting btnCopiar with its value clicks that button. The integer part 12 and decimal
        ' part 5 of the decimal box come out as 12.5 in lblValor.
        Dim n = PaginaCliente().Enviar("ucMorada$txtMorada1", morada, "txtValor$txtInteiro", "12", "txtValor$txtDecimal", "5", "btnCopiar", "Copiar")
        Assert.Equal(New String("a"c, 70) & " " & New String("b"c, 30), n.Valor("ucMoradaBloqueada_txtMorada1"))
        Assert.Contains("disabled=", n.Campo("ucMoradaBloqueada_txtMorada1"))
        ' The blocked copy renders no import button.
        Assert.DoesNotContain("ucMoradaBloqueada_btnImportar", n.Pagina)
        Assert.Contains(">12.5</span>", n.Pagina)
        Alterar(n, "txtCodigo", "NY").Enviar("btnCopiar", "Copiar")
        ' Searches only after the blocked copy's country field, so the NY match must come from the
        ' copy's state dropdown and not from the editable form's.
        Assert.Contains("<option selected=""selected"" value=""NY"">", n.Pagina.Substring(n.Pagina.IndexOf("ucMoradaBloqueada_txtPais")))
    End Sub

End Class

''' <summary>The home page: ucLogin, ucLogout and ucTracking.</summary>
Public Class PaginaInicialTests

    <Fact>
    Public Sub Entrar_leva_o_cliente_a_sua_pagina_e_esconde_o_login()
        Dim n = Navegador.Entrar("1002", "senha2")
        ' Destino is the redirect's Location, so this checks where a successful login sends the
        ' client.
        Assert.Equal("/cliente/registo_envios.aspx", n.Destino)
        n.Abrir("Default.aspx")
        ' Once signed in, the home page no longer renders the login's user name field.
        Assert.DoesNotContain("ucLogin1$Login1$UserName", n.Pagina)
        Assert.Contains(">Livraria Central, Lda</span>", n.Pagina)
    End Sub

    ' 1001 has pickups yesterday and tomorrow, none today.
    <Fact>
    Public Sub Entrar_com_agendamento_e_sem_recolha_hoje_leva_as_recolhas()
        ' A client with pickup scheduling and no pickup today is sent to the pickups page instead
        ' of the address page.
        Assert.Equal("/cliente/recolhas.aspx?inicial=1", Navegador.Entrar("1001", "senha1").Destino)
    End Sub

    <Fact>
    Public Sub Password_errada_deixa_o_cliente_de_fora()
        Dim n = Navegador.Entrar("1002", "senha1")
        ' A failed login gives no redirect and shows the error on the same page. The client page
        ' then redirects back to /Default.aspx, with anything after that path allowed.
        Assert.Null(n.Destino)
        Assert.Contains("Código ou Password errados!", n.Pagina)
        Assert.StartsWith("/Default.aspx", n.Abrir("cliente/registo_envios.aspx").Destino)
    End Sub

    <Fact>
    Public Sub Sair_termina_a_sessao_e_volta_ao_inicio()
        Dim n = Navegador.Entrar("1002", "senha2").Abrir("Default.aspx").Clicar("ucLogout1$LoginImageButton")
        ' Logging out redirects to the site root.
        Assert.Equal("/", n.Destino)
        Assert.DoesNotContain("ucLogout1", n.Abrir("Default.aspx").Pagina)
        Assert.StartsWith("/Default.aspx", n.Abrir("cliente/registo_envios.aspx").Destino)
    End Sub

    <Fact>
    Public Sub Seguir_carta_de_porte_leva_ao_seu_estado()
        ' Tracking needs no login, so it uses a new Navegador with no cookies.
        Dim n = New Navegador().Abrir("Default.aspx").Clicar("ucTracking1$TrackImageButton", "ucTracking1$txtCarta_Porte", "1-A-123")
        Assert.Equal("/pub/carta_porte_estado.aspx", n.Destino)
    End Sub

    ''' <summary>
    ''' Each value has fewer than two dashes, so there is no redirect and the error text is shown.
    ''' </summary>
    <Theory, InlineData("123"), InlineData("1-A")>
    Public Sub Carta_de_porte_sem_dois_tracos_e_invalida(carta As String)
        Dim n = New Navegador().Abrir("Default.aspx").Clicar("ucTracking1$TrackImageButton", "ucTracking1$txtCarta_Porte", carta)
        Assert.Null(n.Destino)
        Assert.Contains("Carta de Porte inválida", n.Pagina)
    End Sub

End Class

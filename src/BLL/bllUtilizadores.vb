Imports Classes

Namespace BLL

    Public Class bllUtilizadores

        ''' <summary>
        ''' The client whose code and password hash match, with its third-party accounts; else Nothing.
        ''' </summary>
        Public Shared Function Login(ByVal codigo As String, ByVal password As String, ByVal aplicacao As String, ByVal versao As String) As clsUtilizadores
            ' The password is compared exactly as passed, so the caller must send it in the form
            ' the clientes table stores.
            Dim dt = BD.Tabela("SELECT * FROM clientes WHERE codigo = @p0 AND password = @p1", codigo, password)
            If dt.Rows.Count = 0 Then Return Nothing

            ' If more than one row matches, only the first is used.
            Dim r = dt.Rows(0)
            ' Each column goes straight from the row into its property and is implicitly converted
            ' to that property's type.
            Dim u As New clsUtilizadores With {.Username = r("codigo"), .Nome = r("nome"), .Contacto = r("contacto"),
                .Telefone = r("telefone"), .Morada = r("morada"), .Codigo_Postal = r("codigo_postal"), .Localidade = r("localidade"),
                .Pais = r("pais"), .Email = r("email"), .AgendamentoRecolha = r("agendamento_recolha")}

            ' The inner join on paises drops any third-party account whose country code has no row
            ' in paises. The remaining accounts come ordered by account.
            For Each c As DataRow In BD.Tabela("SELECT t.conta, t.codigo_postal, t.pais, p.nome FROM contas_terceiros t JOIN paises p ON p.pais = t.pais WHERE t.cliente = @p0 ORDER BY t.conta", codigo).Rows
                u.ContasTerceiros.Add(New clsContaTerceiros With {.Conta = c("conta"), .CodigoPostal = c("codigo_postal"), .Pais = c("pais"), .PaisNome = c("nome")})
            Next
            ' ContasTerceiros is an empty list, not Nothing, for a client with no accounts,
            ' because clsUtilizadores creates the list.
            Return u
        End Function

        ''' <summary>
        ''' The texts of the terms and alerts active today for the client, or for every client.
        ''' </summary>
        Public Shared Function getTermosEAlertaAtivos(ByVal codigo As String) As List(Of String)
            ' A NULL cliente marks a text shown to every client. BETWEEN includes both ends, so a
            ' text whose inicio equals its fim shows on that one day only.
            Return BD.Tabela("SELECT texto FROM termos_alertas WHERE (cliente IS NULL OR cliente = @p0) AND CURRENT_DATE BETWEEN inicio AND fim ORDER BY inicio", codigo).
                AsEnumerable.Select(Function(r) CStr(r("texto"))).ToList
        End Function

    End Class

End Namespace

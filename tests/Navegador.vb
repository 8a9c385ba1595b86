Imports System.Net
Imports System.Net.Http

''' <summary>
''' A browser's part over HTTP against the running site (SITE_URL): keeps its cookies, follows no
''' redirect (Destino holds its Location) and posts the page's form back as a browser would.
''' </summary>
Public Class Navegador
    ''' <summary>
    ''' Redirects are not followed, so Destino can show where each response points. The base address
    ''' comes from SITE_URL when that variable is set.
    ''' </summary>
    Private ReadOnly cliente As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}) With {
        .BaseAddress = New Uri(If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080/"))}
    ''' <summary>
    ''' The address of the last request, used to resolve the form's relative action in Enviar.
    ''' </summary>
    Private endereco As Uri
    Public Pagina As String
    Public Destino As String

    ''' <summary>
    ''' Signs in by posting the home page's login form as an image-button click. The returned
    ''' Navegador keeps the session cookie for later requests.
    ''' </summary>
    Public Shared Function Entrar(codigo As String, password As String) As Navegador
        Return New Navegador().Abrir("Default.aspx").Clicar("ucLogin1$LoginImageButton",
            "ucLogin1$Login1$UserName", codigo, "ucLogin1$Login1$Password", password)
    End Function

    Public Function Abrir(caminho As String) As Navegador
        Return Pedir(New HttpRequestMessage(HttpMethod.Get, caminho))
    End Function

    ''' <summary>Posts the form with its current values, and these fields ("name", "value", ...) changed.</summary>
    Public Function Enviar(ParamArray campos() As String) As Navegador
        Dim valores As New Dictionary(Of String, String)
        ' Leaves out disabled inputs, image and submit buttons, and unchecked radios, as a browser
        ' would. An input with no value attribute is sent as "", and a name seen twice keeps its
        ' last value.
        For Each m As Match In Regex.Matches(Pagina, "<input ([^>]*)>")
            Dim a = m.Groups(1).Value, tipo = Atributo(a, "type")
            If a.Contains("disabled=") OrElse tipo = "image" OrElse tipo = "submit" OrElse (tipo = "radio" AndAlso Not a.Contains("checked=")) Then Continue For
            valores(Atributo(a, "name")) = If(Atributo(a, "value"), "")
        Next
        ' A select is posted only if one of its options is written as selected="selected" followed
        ' by value.
        For Each m As Match In Regex.Matches(Pagina, "<select name=""([^""]*)""(.*?)</select>", RegexOptions.Singleline)
            Dim opcao = Regex.Match(m.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            If opcao.Success Then valores(m.Groups(1).Value) = opcao.Groups(1).Value
        Next
        ' The fields come in name, value pairs and override what the page held. For example,
        ' Enviar("a", "1", "b", "2") sets a=1 and b=2.
        For i = 0 To campos.Length - 1 Step 2
            valores(campos(i)) = campos(i + 1)
        Next
        ' The action is resolved against the current page's address, so a relative action posts
        ' back beside the page.
        Dim accao = Atributo(Regex.Match(Pagina, "<form [^>]*>").Value, "action")
        Return Pedir(New HttpRequestMessage(HttpMethod.Post, New Uri(endereco, accao)) With {.Content = New FormUrlEncodedContent(valores)})
    End Function

    Public Function Clicar(botao As String, ParamArray campos() As String) As Navegador
        ' An image button is posted as its name.x and name.y coordinates, which is how ASP.NET
        ' learns the button was clicked.
        Return Enviar(campos.Concat({botao & ".x", "1", botao & ".y", "1"}).ToArray)
    End Function

    ''' <summary>The tag of the input with this id, and its value.</summary>
    Public Function Campo(id As String) As String
        ' Match.Value is "" when no input has this id, so Valor then gives "".
        Return Regex.Match(Pagina, "<input [^>]*id=""" & id & """[^>]*>").Value
    End Function

    Public Function Valor(id As String) As String
        Return If(Atributo(Campo(id), "value"), "")
    End Function

    Private Function Pedir(pedido As HttpRequestMessage) As Navegador
        ' Blocks on each async call with .Result, so each step finishes before the next test line
        ' runs.
        Dim resposta = cliente.SendAsync(pedido).Result
        endereco = resposta.RequestMessage.RequestUri
        ' Destino is Nothing when the response has no Location header.
        Destino = resposta.Headers.Location?.OriginalString
        Pagina = resposta.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    Private Shared Function Atributo(tag As String, nome As String) As String
        ' The attribute name must follow whitespace, and its value must be in double quotes. The
        ' value is HTML-decoded. A missing attribute gives Nothing, which callers can tell apart
        ' from an empty one.
        Dim m = Regex.Match(tag, "\s" & nome & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function
End Class

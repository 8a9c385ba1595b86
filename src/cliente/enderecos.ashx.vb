Imports System.Web.Script.Serialization
Imports System.Web.SessionState
Imports Classes

''' <summary>
''' The data source of EnderecoAutoComplete: the signed-in client's saved addresses whose name holds
''' the text in "term", as jQuery UI's autocomplete reads them (label and value, with the id).
''' </summary>
Public Class cliente_enderecos
    Implements IHttpHandler, IReadOnlySessionState

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim u As clsUtilizadores = CType(context.Session("User"), clsUtilizadores)
        Dim lista = BLL.bllEnderecos.Pesquisa(u.Username, context.Request("term")).
            Select(Function(x) New With {.label = x.Nome, .value = x.Nome, .id = x.ID.ToString}).ToList
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(lista))
    End Sub

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

End Class

Imports System.Security.Permissions
Imports System.Web.Security
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web
Imports Classes
Imports DJC_Controls
Imports BLL

Partial Class UserControls_ucLogin
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Validates the form, checks the credentials, stores the user in session, issues the auth
    ''' cookie, then redirects based on today's collections.
    ''' </summary>
    Protected Sub LoginImageButton_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles LoginImageButton.Click
        Label1.Visible = False

        ' Stops before any lookup when the page validators fail.
        If Not Page.IsValid Then Return

        Try
            Response.Cache.SetCacheability(HttpCacheability.NoCache)


            ' The password is hashed before it is passed to the lookup. A Nothing result is
            ' treated as wrong credentials.
            Dim user As clsUtilizadores = BLL.bllUtilizadores.Login(Login1.UserName, Seguranca.Hash(Login1.Password, "SHA"), "Página WEB", "1.0.0.0")

            If Not user Is Nothing Then
                ' Puts one blank account at the start of the user's account list, only if no blank
                ' one exists yet. This is skipped when the list is Nothing.
                If user.ContasTerceiros IsNot Nothing AndAlso user.ContasTerceiros.Where(Function(x) x.Conta = "").FirstOrDefault Is Nothing Then
                    Dim contaTerceiros As New Classes.clsContaTerceiros
                    contaTerceiros.Conta = ""
                    contaTerceiros.CodigoPostal = ""
                    contaTerceiros.Pais = ""
                    contaTerceiros.PaisNome = ""
                    user.ContasTerceiros.Insert(0, contaTerceiros)

                End If

                ' Other controls read this session entry; for example, the logout control shows
                ' its Nome.
                Session("User") = user
                FormsAuthentication.SetAuthCookie(Login1.UserName, Login1.RememberMeSet)
                Dim Termos = BLL.bllUtilizadores.getTermosEAlertaAtivos(Login1.UserName)

                ' An empty terms list is stored as Nothing, so later code only needs a presence
                ' check.
                Session("Termos") = IIf(Termos Is Nothing OrElse Termos.Count = 0, Nothing, Termos)
                Dim listaRecolha = BLL.Recolhas.Lista(user.Username, Now.Date, Now.Date)

                ' Any collection today goes to registo_envios. Otherwise, users with collection
                ' scheduling go to the collections page with inicial=1, and everyone else goes to
                ' registo_envios.
                If Not listaRecolha Is Nothing AndAlso listaRecolha.Count > 0 Then
                    Response.Redirect("~/cliente/registo_envios.aspx")
                    Return
                ElseIf user.AgendamentoRecolha Then
                    Response.Redirect("~/cliente/recolhas.aspx?inicial=1")
                    Return
                Else
                    Response.Redirect("~/cliente/registo_envios.aspx")
                End If
            Else
                Label1.Text = "Código ou Password errados!"
                Label1.Visible = True
            End If
        Catch ex As Exception
            Label1.Text = ex.Message
            Label1.Visible = True
        End Try
    End Sub



    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hides the login form from visitors who are already authenticated.
        If HttpContext.Current.User.Identity.IsAuthenticated Then
            Panel1.Visible = False
        End If
    End Sub
End Class

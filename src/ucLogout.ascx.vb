Imports System.Security.Permissions
Imports System.Web.Security
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web
Imports Classes

Partial Class UserControls_ucLogout
    Inherits System.Web.UI.UserControl

    Protected Sub LoginImageButton_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles LoginImageButton.Click
        ' Removes the forms auth cookie, then empties and ends the session before sending the
        ' visitor to the application root.
        FormsAuthentication.SignOut()
        Session.Clear()
        Session.Abandon()

        Response.Redirect("~")
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The control hides itself for anonymous visitors and returns early, so the session is not
        ' read.
        If Not HttpContext.Current.User.Identity.IsAuthenticated Then
            Visible = False
            Return
        End If

        ' The auth cookie can outlast the session, so the name is shown only when the session
        ' still holds the user.
        If Not Session("User") Is Nothing Then
            Label1.Text = CType(Session("User"), clsUtilizadores).Nome
        End If
    End Sub

End Class

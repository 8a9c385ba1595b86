''' <summary>
''' The page that the login sends the client to. It hosts the address form, a read-only copy of it
''' and the decimal box.
''' </summary>
Public Class cliente_registo_envios
    Inherits System.Web.UI.Page

    Protected WithEvents ucMorada As UserControls_ucContacto
    Protected WithEvents ucMoradaBloqueada As UserControls_ucContacto
    Protected WithEvents txtValor As UserControls_myTextbox
    Protected WithEvents btnCopiar As Button
    Protected WithEvents lblValor As Label

    Protected Sub btnCopiar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopiar.Click
        ucMoradaBloqueada.Morada = ucMorada.Morada
        lblValor.Text = txtValor.Text
    End Sub

End Class

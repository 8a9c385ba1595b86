Imports Classes

Partial Class UserControls_ucTracking
    Inherits System.Web.UI.UserControl

    Protected Sub TrackImageButton_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles TrackImageButton.Click
        Label1.Text = ""
        ' Input must look like Validacao-Serie-CartaPorte. Text with no dash is rejected here.
        If txtCarta_Porte.Text.IndexOf("-") = -1 Then
            Label1.Text = "Carta de Porte inválida"
            Return
        End If

        Dim splitS() As String = txtCarta_Porte.Text.Split("-"c)

        ' Fewer than three parts is rejected; "A-B" splits into two. Parts after the third, as in
        ' "A-B-C-D", are ignored.
        If splitS.Length <= 2 Then
            Label1.Text = "Carta de Porte inválida"
            Return
        End If

        Dim Validacao As String = splitS(0)
        Dim Serie As String = splitS(1)
        Dim CartaPorte As String = splitS(2)

        ' The three parts reach the status page through the session, not the query string.
        Session("Validacao") = Validacao
        Session("Serie") = Serie
        Session("CartaPorte") = CartaPorte
        Response.Redirect("~/pub/carta_porte_estado.aspx")
    End Sub
End Class

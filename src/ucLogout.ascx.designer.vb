Partial Public Class UserControls_ucLogout

    '''<summary>
    '''Controlo Label1.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Controlo hlCarta_Porte.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlCarta_Porte As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo hlCP_Abertas.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlCP_Abertas As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo hlHistorico.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlHistorico As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo hlRecolhas.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlRecolhas As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo hlAgenda.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlAgenda As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo hlAlterar_Password.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlAlterar_Password As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo hlFichaCliente.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlFichaCliente As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo HyperLink2.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents HyperLink2 As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo hlTermosAlertas.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlTermosAlertas As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo hlAlterar_Utilizador.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents hlAlterar_Utilizador As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Controlo LoginImageButton.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents LoginImageButton As Global.System.Web.UI.WebControls.ImageButton
End Class

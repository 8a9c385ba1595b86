Partial Public Class UserControls_myTextbox

    '''<summary>
    '''Controlo txtInteiro.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents txtInteiro As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Controlo Label1.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Controlo txtDecimal.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents txtDecimal As Global.System.Web.UI.WebControls.TextBox
End Class

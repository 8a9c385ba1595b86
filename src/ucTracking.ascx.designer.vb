Partial Public Class UserControls_ucTracking

    '''<summary>
    '''Controlo txtCarta_Porte.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents txtCarta_Porte As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Controlo Label1.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Controlo TrackImageButton.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents TrackImageButton As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''Controlo Panel1.
    '''</summary>
    '''<remarks>
    '''Campo gerado automaticamente.
    '''Para modificar, mova a declaração de campo do arquivo de designer para o arquivo code-behind.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel
End Class

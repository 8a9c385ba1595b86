' An ASP.NET user control for editing one contact address: name, contact person, phone, street,
' postal code, city, country, state and email. The Morada property copies a clsMorada into the
' form controls and back. Init binds the country list with PT as the default and pre-fills the
' form from the session user. A postal-code lookup fills the city, and a saved address can be
' loaded by entering a code in txtCodigo or an ID in txtID. Country and state lists are kept in
' Cache, and the state list is shown only for US and CA.
Imports Classes
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class UserControls_ucContacto
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Init reads this flag, so it must be set before Init runs. When true, the edit panel is
    ''' disabled, the buttons are hidden and no autocomplete script is registered.
    ''' </summary>
    Public Property Bloqueado As Boolean = False

#Region "  Morada  "

    Public Property umaMorada As clsMorada

    Public Property Morada As clsMorada
        Get
            ' The getter reuses the object last given to the setter, so any of its fields that the
            ' form does not show keep their values.
            If umaMorada Is Nothing Then
                umaMorada = New Classes.clsMorada
            End If
            umaMorada.Nome = txtNome.Text
            umaMorada.Contacto = txtContacto.Text
            umaMorada.Telefone = txtTelefone.Text
            ' The single street box is split at 70 characters. For example, 100 characters give
            ' Morada1 the first 70 and Morada2 the last 30, while 50 characters go entirely to
            ' Morada1 and leave Morada2 empty.
            umaMorada.Morada1 = txtMorada1.Text.Substring(0, Math.Min(txtMorada1.Text.Length, 70))
            umaMorada.Morada2 = txtMorada1.Text.Substring(Math.Min(txtMorada1.Text.Length, 70), txtMorada1.Text.Length - Math.Min(txtMorada1.Text.Length, 70))
            umaMorada.CodigoPostal = txtCP.Text
            umaMorada.Cidade = txtCidade.Text
            umaMorada.Pais = txtPais.SelectedValue
            umaMorada.Estado = cboEstado.SelectedValue
            umaMorada.Email = txtEmail.Text
            Return umaMorada
        End Get
        Set(value As clsMorada)
            umaMorada = value
            txtNome.Text = umaMorada.Nome
            txtContacto.Text = umaMorada.Contacto
            txtTelefone.Text = umaMorada.Telefone
            ' The two street parts are joined with a space, and TrimEnd removes that space when
            ' Morada2 is empty.
            txtMorada1.Text = (umaMorada.Morada1 + " " + umaMorada.Morada2).TrimEnd
            txtCP.Text = umaMorada.CodigoPostal
            txtCidade.Text = umaMorada.Cidade
            txtPais.SelectedValue = umaMorada.Pais
            ' The state list is rebound for the new country before the saved state is selected, so
            ' the value can be found among the items.
            txtPais_SelectedIndexChanged(Nothing, Nothing)
            cboEstado.SelectedValue = If(String.IsNullOrEmpty(umaMorada.Estado), Nothing, umaMorada.Estado)
            txtEmail.Text = umaMorada.Email

        End Set
    End Property

#End Region

    Private Sub UserControls_ucContacto_Init(sender As Object, e As EventArgs) Handles Me.Init

        If Not Bloqueado Then
            ' The script key includes ClientID, so each instance on a page registers its own
            ' script. It receives the client IDs of txtNome and txtID.
            ScriptManager.RegisterStartupScript(Page, GetType(String), "Javascript" + ClientID, "javascript:$(function() {EnderecoAutoComplete('#" + txtNome.ClientID + "', '#" + txtID.ClientID + "');});", True)
            AddHandler txtCodigo.TextChanged, AddressOf txtCodigo_TextChanged
        Else
            txtNome.Attributes.Add("placeholder", "")
        End If

        pnlAlterar.Enabled = Not Bloqueado
        pnlButoes.Visible = Not Bloqueado

        'initializar as condições iniciais de alteracao
        txtPais.DataSource = getPaises()
        txtPais.DataTextField = "Nome"
        txtPais.DataValueField = "Pais"
        txtPais.DataBind()
        txtPais.SelectedValue = "PT"

        cboEstado.DataTextField = "Nome"
        cboEstado.DataValueField = "Estado"

        ' Defaults are filled from the session user on every Init. On postback, posted values are
        ' loaded after Init and replace them.
        btnOrigem_Importar_Click(Nothing, Nothing)

    End Sub

    Protected Sub txtCP_TextChanged(sender As Object, e As EventArgs) Handles txtCP.TextChanged
        ' A lookup runs only once more than 3 characters have been typed.
        If Not String.IsNullOrEmpty(txtCP.Text) AndAlso txtCP.Text.Length > 3 Then
            rbCPs.DataTextField = "Descricao"
            rbCPs.DataValueField = "Codigo_Postal"
            rbCPs.DataSource = BLL.bllCodigos_Postais.Ver_Codigos_Postais(txtPais.SelectedValue, txtCP.Text)

            If Not rbCPs.DataSource Is Nothing Then
                ' With 0 rows, the radio list binds empty. With 1 row, the city is filled directly
                ' and the list is cleared. With more rows, the list is bound so the user can pick
                ' one.
                Select Case CType(rbCPs.DataSource, DataTable).Rows.Count
                    Case Is = 0
                    Case Is = 1
                        txtCidade.Text = IIf(CType(rbCPs.DataSource, DataTable).Rows(0)("Localidade") Is DBNull.Value, "", CType(rbCPs.DataSource, DataTable).Rows(0)("Localidade"))
                        rbCPs.DataSource = Nothing
                End Select
            End If

            rbCPs.DataBind()
        End If
    End Sub

    Protected Sub rbCPs_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not String.IsNullOrEmpty(rbCPs.SelectedValue) Then
            pceCP.Commit(rbCPs.SelectedValue)
            ' The " (code)" suffix is removed from the item text to get the locality. For example,
            ' "Lisboa (1000-001)" with value "1000-001" becomes "Lisboa".
            pceLocalidade.Commit(rbCPs.SelectedItem.Text.Replace(" (" + rbCPs.SelectedValue + ")", ""))
        Else
            pceLocalidade.Cancel()
            pceCP.Cancel()
        End If
        ' The selection is cleared so that choosing the same item again raises the event.
        rbCPs.ClearSelection()
    End Sub


    Protected Sub txtPais_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Only US and CA have state lists. For any other country the list and its label are
        ' hidden.
        If txtPais.SelectedValue = "US" Then
            cboEstado.DataSource = Nothing
            cboEstado.DataSource = getUSEstados()
            cboEstado.DataBind()
            cboEstado.Visible = True

        ElseIf txtPais.SelectedValue = "CA" Then
            cboEstado.DataSource = Nothing
            cboEstado.DataSource = getCAEstados()
            cboEstado.DataBind()
            cboEstado.Visible = True

        Else
            cboEstado.Visible = False
        End If
        lblUSA_Estado.Visible = cboEstado.Visible
    End Sub

#Region "   Botões    "

    Public Sub btnOrigem_Importar_Click(sender As Object, e As ImageClickEventArgs)
        ' Nothing is filled in if there is no user in the session. An empty user country falls
        ' back to PT.
        Dim u As clsUtilizadores = CType(Session("user"), clsUtilizadores)
        ' ----> Importar Contacto 2
        If Not u Is Nothing Then
            txtNome.Text = u.Nome
            txtContacto.Text = u.Contacto
            txtTelefone.Text = u.Telefone
            txtMorada1.Text = u.Morada
            txtCP.Text = u.Codigo_Postal
            txtCidade.Text = u.Localidade
            txtPais.SelectedValue = IIf(u.Pais = "", "PT", u.Pais)
            If cboEstado.Items.Count > 0 Then cboEstado.SelectedIndex = 0
            txtEmail.Text = u.Email

            ' The handler is called directly so the state list matches the imported country.
            txtPais_SelectedIndexChanged(sender, Nothing)

        End If

    End Sub

    Public Sub btnOrigem_Limpar_Click(sender As Object, e As ImageClickEventArgs)
        txtNome.Text = ""
        txtTelefone.Text = ""
        txtMorada1.Text = ""
        txtCP.Text = ""
        txtCidade.Text = ""
        txtContacto.Text = ""
        txtPais.SelectedValue = "PT"
        If cboEstado.Items.Count > 0 Then cboEstado.SelectedIndex = 0
        txtEmail.Text = ""

        txtPais_SelectedIndexChanged(sender, Nothing)
    End Sub

#End Region

    Protected Sub txtID_TextChanged(sender As Object, e As EventArgs) Handles txtID.TextChanged
        If txtID.Text IsNot Nothing AndAlso txtID.Text <> "" Then
            Dim umEndereco As clsEnderecos
            Dim username As String
            username = CType(Session("User"), clsUtilizadores).Username

            ' The Guid constructor throws if txtID does not hold a valid Guid.
            Dim id As New Guid(txtID.Text)
            umEndereco = BLL.bllEnderecos.Ficha(username, id)
            If umEndereco IsNot Nothing Then
                txtNome.Text = umEndereco.Nome
                txtContacto.Text = umEndereco.Contacto
                txtTelefone.Text = umEndereco.Telefone
                txtMorada1.Text = (umEndereco.Morada1 + " " + umEndereco.Morada2).TrimEnd
                txtCP.Text = umEndereco.CodigoPostal
                txtCidade.Text = umEndereco.Cidade
                txtPais.SelectedValue = umEndereco.Pais
                txtPais_SelectedIndexChanged(sender, Nothing)
                cboEstado.SelectedValue = If(String.IsNullOrEmpty(umEndereco.USA_Estado), Nothing, umEndereco.USA_Estado)
                txtEmail.Text = umEndereco.Email
            End If
            ' txtID is cleared so that entering the same ID again raises TextChanged again.
            txtID.Text = ""
        End If
    End Sub

    Protected Sub txtCodigo_TextChanged(sender As Object, e As EventArgs)
        Dim u As clsUtilizadores

        u = CType(Session("user"), clsUtilizadores)
        ' The code is resolved to an address ID, and then the txtID handler is called directly to
        ' load that address.
        txtID.Text = BLL.bllEnderecos.VerEnderecoID(txtCodigo.Text, u.Username)

        txtCodigo.Text = ""

        txtID_TextChanged(txtID, e)
    End Sub

    Public Function getPaises() As List(Of clsPaises)
        ' Each list is fetched once and then served from the application Cache until the entry is
        ' removed.
        If Cache("Paises") Is Nothing Then
            Cache("Paises") = BLL.bllPaises.Lista()
        End If
        Return CType(Cache("Paises"), List(Of clsPaises))
    End Function

    Public Function getUSEstados() As List(Of PaisEstado)
        If Cache("USEstados") Is Nothing Then
            Cache("USEstados") = BLL.bllPaises.Estados("US")
        End If
        Return CType(Cache("USEstados"), List(Of PaisEstado))
    End Function

    Public Function getCAEstados() As List(Of PaisEstado)
        If Cache("CAEstados") Is Nothing Then
            Cache("CAEstados") = BLL.bllPaises.Estados("CA")
        End If
        Return CType(Cache("CAEstados"), List(Of PaisEstado))
    End Function

End Class

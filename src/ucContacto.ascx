<%@ Control AutoEventWireup="false" CodeBehind="ucContacto.ascx.vb" Inherits="UserControls_ucContacto" %>
<asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
        <asp:UpdateProgress ID="UpdateProgress1" runat="server" AssociatedUpdatePanelID="UpdatePanel1">
            <ProgressTemplate>A carregar...</ProgressTemplate>
        </asp:UpdateProgress>
        <asp:Panel ID="pnlAlterar" runat="server">
            Código <asp:TextBox ID="txtCodigo" runat="server" AutoPostBack="true" /><br />
            Nome <asp:TextBox ID="txtNome" runat="server" placeholder="Pesquisar nas moradas guardadas" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="txtNome" EnableClientScript="false" Text="*" /><br />
            Contacto <asp:TextBox ID="txtContacto" runat="server" /><br />
            Telefone <asp:TextBox ID="txtTelefone" runat="server" /><br />
            Morada <asp:TextBox ID="txtMorada1" runat="server" MaxLength="140" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtMorada1" EnableClientScript="false" Text="*" /><br />
            País <asp:DropDownList ID="txtPais" runat="server" AutoPostBack="true" OnSelectedIndexChanged="txtPais_SelectedIndexChanged" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" ControlToValidate="txtPais" EnableClientScript="false" Text="*" />
            <asp:Label ID="lblUSA_Estado" runat="server" Text="Estado" /> <asp:DropDownList ID="cboEstado" runat="server" /><br />
            Código Postal <asp:TextBox ID="txtCP" runat="server" AutoPostBack="true" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ControlToValidate="txtCP" EnableClientScript="false" Text="*" />
            <ajaxToolkit:PopupControlExtender ID="pceCP" runat="server" TargetControlID="txtCP" PopupControlID="Panel2" /><br />
            Localidade <asp:TextBox ID="txtCidade" runat="server" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ControlToValidate="txtCidade" EnableClientScript="false" Text="*" />
            <asp:Panel ID="Panel2" runat="server">
                <asp:UpdatePanel ID="up2" runat="server">
                    <ContentTemplate>
                        <asp:RadioButtonList ID="rbCPs" runat="server" AutoPostBack="true" OnSelectedIndexChanged="rbCPs_SelectedIndexChanged" />
                    </ContentTemplate>
                </asp:UpdatePanel>
            </asp:Panel>
            <ajaxToolkit:PopupControlExtender ID="pceLocalidade" runat="server" TargetControlID="txtCidade" PopupControlID="Panel2" />
            Email <asp:TextBox ID="txtEmail" runat="server" /><br />
            <asp:TextBox ID="txtID" runat="server" AutoPostBack="true" style="display:none" />
            <asp:Panel ID="pnlButoes" runat="server">
                <asp:ImageButton ID="btnImportar" runat="server" AlternateText="Importar" OnClick="btnOrigem_Importar_Click" />
                <asp:ImageButton ID="btnOrigem_Limpar" runat="server" AlternateText="Limpar" OnClick="btnOrigem_Limpar_Click" />
            </asp:Panel>
        </asp:Panel>
    </ContentTemplate>
</asp:UpdatePanel>

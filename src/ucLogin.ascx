<%@ Control AutoEventWireup="false" CodeBehind="ucLogin.ascx.vb" Inherits="UserControls_ucLogin" %>
<asp:Panel ID="Panel1" runat="server">
    <asp:Login ID="Login1" runat="server">
        <LayoutTemplate>
            Código <asp:TextBox ID="UserName" runat="server" />
            Password <asp:TextBox ID="Password" runat="server" TextMode="Password" />
            <asp:CheckBox ID="RememberMe" runat="server" Text="Lembrar" />
        </LayoutTemplate>
    </asp:Login>
    <asp:ImageButton ID="LoginImageButton" runat="server" AlternateText="Entrar" />
    <asp:ImageButton ID="ImageButton1" runat="server" />
    <asp:Label ID="Label1" runat="server" ForeColor="Red" />
</asp:Panel>

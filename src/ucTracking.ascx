<%@ Control AutoEventWireup="false" CodeBehind="ucTracking.ascx.vb" Inherits="UserControls_ucTracking" %>
<asp:Panel ID="Panel1" runat="server">
    Carta de Porte <asp:TextBox ID="txtCarta_Porte" runat="server" />
    <asp:ImageButton ID="TrackImageButton" runat="server" AlternateText="Seguir" />
    <asp:Label ID="Label1" runat="server" ForeColor="Red" />
</asp:Panel>

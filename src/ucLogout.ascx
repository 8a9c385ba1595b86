<%@ Control AutoEventWireup="false" CodeBehind="ucLogout.ascx.vb" Inherits="UserControls_ucLogout" %>
<asp:Label ID="Label1" runat="server" />
<asp:HyperLink ID="hlCarta_Porte" runat="server" NavigateUrl="~/cliente/registo_envios.aspx" Text="Carta de Porte" />
<asp:HyperLink ID="hlCP_Abertas" runat="server" Text="Cartas de Porte abertas" />
<asp:HyperLink ID="hlHistorico" runat="server" Text="Histórico" />
<asp:HyperLink ID="hlRecolhas" runat="server" NavigateUrl="~/cliente/recolhas.aspx" Text="Recolhas" />
<asp:HyperLink ID="hlAgenda" runat="server" Text="Agenda" />
<asp:HyperLink ID="hlAlterar_Password" runat="server" Text="Alterar Password" />
<asp:HyperLink ID="hlFichaCliente" runat="server" Text="Ficha de Cliente" />
<asp:HyperLink ID="HyperLink2" runat="server" />
<asp:HyperLink ID="hlTermosAlertas" runat="server" Text="Termos e Alertas" />
<asp:HyperLink ID="hlAlterar_Utilizador" runat="server" Text="Alterar Utilizador" />
<asp:ImageButton ID="LoginImageButton" runat="server" AlternateText="Sair" />

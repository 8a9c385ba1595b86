<%@ Control AutoEventWireup="false" CodeBehind="myTextbox.ascx.vb" Inherits="UserControls_myTextbox" %>
<asp:TextBox ID="txtInteiro" runat="server" /><asp:Label ID="Label1" runat="server" Text="," /><asp:TextBox ID="txtDecimal" runat="server" Width="40" />

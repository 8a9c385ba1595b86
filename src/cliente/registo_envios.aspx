<%@ Page AutoEventWireup="false" CodeBehind="registo_envios.aspx.vb" Inherits="cliente_registo_envios" Title="Registo de envios" %>
<%@ Register TagPrefix="uc" TagName="Logout" Src="~/ucLogout.ascx" %>
<%@ Register TagPrefix="uc" TagName="Contacto" Src="~/ucContacto.ascx" %>
<%@ Register TagPrefix="uc" TagName="myTextbox" Src="~/myTextbox.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <meta charset="utf-8" />
    <link rel="stylesheet" href="../node_modules/jquery-ui/dist/themes/base/jquery-ui.min.css" />
    <script src="../node_modules/jquery/dist/jquery.min.js"></script>
    <script src="../node_modules/jquery-ui/dist/jquery-ui.min.js"></script>
    <script src="../js/enderecos.js"></script>
</head>
<body>
    <form id="form1" runat="server">
        <asp:ScriptManager ID="ScriptManager1" runat="server" />
        <uc:Logout ID="ucLogout1" runat="server" />
        <uc:Contacto ID="ucMorada" runat="server" />
        <uc:Contacto ID="ucMoradaBloqueada" runat="server" Bloqueado="true" />
        Valor <uc:myTextbox ID="txtValor" runat="server" />
        <asp:Button ID="btnCopiar" runat="server" Text="Copiar" />
        <asp:Label ID="lblValor" runat="server" />
    </form>
</body>
</html>

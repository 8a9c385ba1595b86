<%@ Page AutoEventWireup="false" Title="Área de Cliente" %>
<%@ Register TagPrefix="uc" TagName="Login" Src="~/ucLogin.ascx" %>
<%@ Register TagPrefix="uc" TagName="Logout" Src="~/ucLogout.ascx" %>
<%@ Register TagPrefix="uc" TagName="Tracking" Src="~/ucTracking.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><meta charset="utf-8" /></head>
<body>
    <form id="form1" runat="server">
        <uc:Logout ID="ucLogout1" runat="server" />
        <uc:Login ID="ucLogin1" runat="server" />
        <uc:Tracking ID="ucTracking1" runat="server" />
    </form>
</body>
</html>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="LimiteSesionesAlcanzado.aspx.vb" Inherits="ZalsaNex.LimiteSesionesAlcanzado" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
    <title>ZalsaNex</title>
    <link href="~/Estilos/Sitio.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form2" runat="server">
    <div id="encabezado">
        <asp:Image ID="imgLogo" runat="server" AlternateText="ZalsaNex" Visible="false" />
        <asp:Label ID="lbZalsanex" runat="server" Text="ZalsaNex" Font-Bold="true" />
        <asp:Label ID="lblSubTitulo" runat="server" Text="Gestión de riesgos" />
        <asp:Label ID="lblHora" runat="server" />
    </div>
    <div id="contenido">
        <asp:Label ID="lblNoPermisos" runat="server" CssClass="error" Text="Se alcanzó el límite de sesiones permitidas por la licencia." /><br />
        <asp:Label ID="Label2" runat="server" Text="Intente ingresar más tarde." /><br />
        <asp:LinkButton ID="lbLogOut" runat="server" Text="Volver al inicio de sesión" />
    </div>
    </form>
</body>
</html>

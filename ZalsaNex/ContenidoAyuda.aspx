<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ContenidoAyuda.aspx.vb" Inherits="ZalsaNex.ContenidoAyuda" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>ZalsaNex - Ayuda</title>
    <link href="~/Estilos/Sitio.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
        <asp:Literal ID="litHTML" runat="server" />
    </form>
</body>
</html>

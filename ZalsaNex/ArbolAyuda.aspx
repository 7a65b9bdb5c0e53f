<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ArbolAyuda.aspx.vb" Inherits="ZalsaNex.ArbolAyuda" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>ZalsaNex - Temas de ayuda</title>
    <link href="~/Estilos/Sitio.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
        <asp:TreeView ID="tvAyuda" runat="server" />
    </form>
</body>
</html>

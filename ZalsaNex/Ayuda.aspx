<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Ayuda.aspx.vb" Inherits="ZalsaNex.Ayuda" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>ZalsaNex - Ayuda</title>
    <link href="~/Estilos/Sitio.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
        <table style="width:100%; height:600px">
            <tr>
                <td style="width:30%; vertical-align:top"><iframe id="ifrArbol" name="ARBOL" src="<%= ArbolAyuda %>" style="width:100%; height:600px; border:0"></iframe></td>
                <td style="vertical-align:top"><iframe id="ifrContenido" name="CONTENIDO" src="<%= ContenidoAyuda %>" style="width:100%; height:600px; border:0"></iframe></td>
            </tr>
        </table>
    </form>
</body>
</html>

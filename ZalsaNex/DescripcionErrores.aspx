<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="DescripcionErrores.aspx.vb" Inherits="ZalsaNex.DescripcionErrores" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>ZalsaNex - Error</title>
</head>
<body>
    <form id="form1" runat="server">
        <h2>Se produjo un error al procesar la solicitud.</h2>
    </form>
</body>
</html>

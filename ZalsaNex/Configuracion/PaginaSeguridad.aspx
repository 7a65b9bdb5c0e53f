<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PaginaSeguridad.aspx.vb" Inherits="ZalsaNex.PaginaSeguridad" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPaginaSeguridad" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <table>
        <tr><td><asp:ImageButton ID="imgUsuario" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUsuario" runat="server" Text="Usuarios" /></td>
            <td><asp:Label ID="lblUsuario" runat="server" Text="Crear, modificar y eliminar usuarios del sistema" /></td></tr>
        <tr><td><asp:ImageButton ID="imgContrasena" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkContrasena" runat="server" Text="Cambiar contraseña" /></td>
            <td><asp:Label ID="lblContrasena" runat="server" Text="Cambiar la contraseña propia" /></td></tr>
        <tr><td><asp:ImageButton ID="imgBackup" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkBackup" runat="server" Text="Copias de seguridad" /></td>
            <td><asp:Label ID="lblBackup" runat="server" Text="Generar y descargar copias de seguridad de la base de datos" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

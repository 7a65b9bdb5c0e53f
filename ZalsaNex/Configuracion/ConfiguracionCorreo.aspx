<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConfiguracionCorreo.aspx.vb" Inherits="ZalsaNex.ConfiguracionCorreo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConfiguracionCorreo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <table><tr><td><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></td><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr></table>
    <h2><asp:Label ID="lblConfiguracionCoreosCorporativos" runat="server" Text="Configuración del servidor de correo saliente" /></h2>
    <p><asp:Label ID="lblEnvioCorreoPrueba" runat="server" Text="Al guardar se envía un correo de prueba a la cuenta de origen; la configuración se guarda sólo si el envío tiene éxito." /></p>
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblErrorEnvio" runat="server" CssClass="error" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblHostSMTP" runat="server" Text="Servidor SMTP:" /></td>
            <td><asp:TextBox ID="txtHost" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvtxtHost" runat="server" ControlToValidate="txtHost" ErrorMessage="El servidor SMTP es obligatorio." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblPuerto" runat="server" Text="Puerto:" /></td>
            <td><asp:TextBox ID="txtPuerto" runat="server" MaxLength="5" />
                <asp:RequiredFieldValidator ID="rfvtxtPuerto" runat="server" ControlToValidate="txtPuerto" ErrorMessage="El puerto es obligatorio." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblEmailOrigen" runat="server" Text="Correo electrónico de origen:" /></td>
            <td><asp:TextBox ID="txtUsuario" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvtxtUsuario" runat="server" ControlToValidate="txtUsuario" ErrorMessage="El correo de origen es obligatorio." Text="*" />
                <asp:RegularExpressionValidator ID="revEmail" runat="server" ControlToValidate="txtUsuario" ValidationExpression="\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" ErrorMessage="El correo de origen no es válido." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblAliasEmailOrigen" runat="server" Text="Nombre que identifica el envío:" /></td>
            <td><asp:TextBox ID="txtAlias" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvtxtAlias" runat="server" ControlToValidate="txtAlias" ErrorMessage="El nombre del envío es obligatorio." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblcontrasenna" runat="server" Text="Contraseña:" /></td>
            <td><asp:TextBox ID="txtContraseña" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvtxtContraseña" runat="server" ControlToValidate="txtContraseña" ErrorMessage="La contraseña es obligatoria." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblHabilitadoSSL" runat="server" Text="Habilitar SSL:" /></td>
            <td><asp:CheckBox ID="ChkHabilSSL" runat="server" /></td></tr>
    </table>
    <asp:ValidationSummary ID="vsCorreo" runat="server" CssClass="error" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

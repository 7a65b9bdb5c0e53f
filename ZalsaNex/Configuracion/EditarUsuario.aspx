<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarUsuario.aspx.vb" Inherits="ZalsaNex.EditarUsuario" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarUsuario" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdUsuario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td><td><asp:Label ID="lblNombreE" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblEditarUsuario" runat="server" Text="Usuario" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <table id="tblDatosUsuario" runat="server">
        <tr><td><asp:Label ID="lblLogin" runat="server" Text="Usuario (login):" /></td>
            <td><asp:TextBox ID="txtLogin" runat="server" MaxLength="50" />
                <asp:RequiredFieldValidator ID="rfvLogin" runat="server" ControlToValidate="txtLogin" ErrorMessage="El usuario (login) es obligatorio." Text="*" />
                <asp:Label ID="lblValidacionLogin" runat="server" Text="" /></td></tr>
        <tr><td><asp:Label ID="lblNombre" runat="server" Text="Nombre:" /></td>
            <td><asp:TextBox ID="txtNombreUsuario" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvNombreUsuario" runat="server" ControlToValidate="txtNombreUsuario" ErrorMessage="El nombre es obligatorio." Text="*" />
                <asp:Label ID="lblValidacionNombreUsuario" runat="server" Text="" /></td></tr>
        <tr><td><asp:Label ID="lblApellido" runat="server" Text="Apellido:" /></td>
            <td><asp:TextBox ID="txtApellidoUsuario" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvApellidoUsuario" runat="server" ControlToValidate="txtApellidoUsuario" ErrorMessage="El apellido es obligatorio." Text="*" />
                <asp:Label ID="lblValidacionApellidoUsuario" runat="server" Text="" /></td></tr>
        <tr><td>Cédula:</td>
            <td><asp:TextBox ID="txtCedula" runat="server" MaxLength="20" /></td></tr>
        <tr id="trCambiarPassword" runat="server"><td><asp:Label ID="Label1" runat="server" Text="Contraseña:" /></td>
            <td><asp:Button ID="btnCambiarPassword" runat="server" Text="Cambiar contraseña" CausesValidation="false" /></td></tr>
        <tr id="trPassword" runat="server"><td><asp:Label ID="lblPassword" runat="server" Text="Contraseña:" /></td>
            <td><asp:TextBox ID="txtPassword" runat="server" TextMode="Password" />
                <asp:RequiredFieldValidator ID="rfvPassword" runat="server" ControlToValidate="txtPassword" ErrorMessage="La contraseña es obligatoria." Text="*" />
                <asp:Label ID="lblValidacionPassword" runat="server" Text="" /></td></tr>
        <tr id="trRepitaPassword" runat="server"><td><asp:Label ID="lblRepitaPassword" runat="server" Text="Repita la contraseña:" /></td>
            <td><input type="hidden" id="txtHPassword" runat="server" />
                <asp:TextBox ID="txtRepitaPassword" runat="server" TextMode="Password" />
                <asp:RequiredFieldValidator ID="rfvRepitaPassword" runat="server" ControlToValidate="txtRepitaPassword" ErrorMessage="Repita la contraseña." Text="*" />
                <asp:Label ID="lblValidacionRepitaPassword" runat="server" Text="" />
                <asp:CompareValidator ID="cvPassword" runat="server" ControlToValidate="txtRepitaPassword" ControlToCompare="txtPassword" ErrorMessage="Las contraseñas no coinciden." Text="*" /></td></tr>
        <tr id="tr1" runat="server"><td><asp:Label ID="Label2" runat="server" Text="Días de vigencia de la contraseña:" /></td>
            <td><asp:DropDownList ID="drpDiasVencimiento" runat="server">
                    <asp:ListItem Value="30">30</asp:ListItem>
                    <asp:ListItem Value="60">60</asp:ListItem>
                    <asp:ListItem Value="90">90</asp:ListItem>
                    <asp:ListItem Value="180">180</asp:ListItem>
                    <asp:ListItem Value="365">365</asp:ListItem>
                </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="lblEmail" runat="server" Text="Correo electrónico:" /></td>
            <td><asp:TextBox ID="txtEmail" runat="server" MaxLength="100" />
                <asp:RegularExpressionValidator ID="revEmail" runat="server" ControlToValidate="txtEmail" ValidationExpression="\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" ErrorMessage="El correo electrónico no es válido." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblPerfil" runat="server" Text="Perfil:" /></td>
            <td><asp:DropDownList ID="drpPerfil" runat="server" AutoPostBack="true" />
                <asp:RequiredFieldValidator ID="rfvPerfil" runat="server" ControlToValidate="drpPerfil" ErrorMessage="El perfil es obligatorio." Text="*" /></td></tr>
        <tr id="trEmpresa" runat="server"><td><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></td>
            <td><asp:DropDownList ID="drpEmpresa" runat="server" AutoPostBack="true" />
                <asp:RequiredFieldValidator ID="rfvEmpresa" runat="server" ControlToValidate="drpEmpresa" ErrorMessage="La empresa es obligatoria." Text="*" /></td></tr>
        <tr id="trArea" runat="server"><td><asp:Label ID="lblArea" runat="server" Text="Área organizacional:" /></td>
            <td><asp:DropDownList ID="drpDepenedencia" runat="server" AutoPostBack="true" />
                <asp:RequiredFieldValidator ID="rfvDependencia" runat="server" ControlToValidate="drpDepenedencia" ErrorMessage="El área es obligatoria." Text="*" /></td></tr>
        <tr id="trOficina" runat="server"><td><asp:Label ID="lblOficina" runat="server" Text="Oficina:" /></td>
            <td><asp:DropDownList ID="drpOficina" runat="server" />
                <asp:RequiredFieldValidator ID="rfvOficina" runat="server" ControlToValidate="drpOficina" ErrorMessage="La oficina es obligatoria." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblActivo" runat="server" Text="Activo:" /></td>
            <td><asp:RadioButton ID="rdoSi" runat="server" GroupName="activo" Text="Sí" Checked="true" />
                <asp:RadioButton ID="rdoNo" runat="server" GroupName="activo" Text="No" /></td></tr>
    </table>
    <asp:ValidationSummary ID="vsEditarUsuario" runat="server" CssClass="error" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

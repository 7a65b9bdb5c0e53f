<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="contrasena.aspx.vb" Inherits="ZalsaNex.Contrasena" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cContrasena" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <table id="tblEmpresa" runat="server">
        <tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td>
            <td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr>
    </table>
    <h2>Cambiar contraseña</h2>
    <asp:Label ID="lblDatos" runat="server" Text="Ingrese su contraseña actual y la nueva contraseña (debe contener al menos un número)." />
    <asp:Login ID="lgnLogin" runat="server" DisplayRememberMe="false">
        <LayoutTemplate>
            <table>
                <tr>
                    <td><asp:Label ID="UserNameLabel" runat="server" AssociatedControlID="UserName" Text="Usuario:" /></td>
                    <td><asp:TextBox ID="UserName" runat="server" ReadOnly="true" /></td>
                </tr>
                <tr>
                    <td><asp:Label ID="PasswordLabel" runat="server" AssociatedControlID="Password" Text="Contraseña actual:" /></td>
                    <td><asp:TextBox ID="Password" runat="server" TextMode="Password" />
                        <asp:RequiredFieldValidator ID="PasswordRequired" runat="server" ControlToValidate="Password" ErrorMessage="La contraseña es obligatoria." Text="*" ValidationGroup="lgnLogin" /></td>
                </tr>
            </table>
            <table id="idDatosUsuario" runat="server">
                <tr id="trNuevoPassword1" runat="server">
                    <td>Nueva contraseña:</td>
                    <td><asp:TextBox ID="txtNuevoPassword1" runat="server" TextMode="Password" />
                        <asp:RequiredFieldValidator ID="rfvNuevoPassword1" runat="server" ControlToValidate="txtNuevoPassword1" ErrorMessage="La nueva contraseña es obligatoria." Text="*" ValidationGroup="lgnLogin" /></td>
                </tr>
                <tr id="trNuevoPassword2" runat="server">
                    <td>Confirme la nueva contraseña:</td>
                    <td><asp:TextBox ID="txtNuevoPassword2" runat="server" TextMode="Password" />
                        <asp:CompareValidator ID="cvNuevoPassword" runat="server" ControlToValidate="txtNuevoPassword2" ControlToCompare="txtNuevoPassword1" ErrorMessage="Las contraseñas no coinciden." Text="*" ValidationGroup="lgnLogin" /></td>
                </tr>
            </table>
            <asp:Label ID="lblError" runat="server" CssClass="error" Text="La contraseña actual no es válida." Visible="false" /><br />
            <asp:Label ID="lblErrorActivo" runat="server" CssClass="error" Text="El usuario está inactivo." Visible="false" /><br />
            <asp:Label ID="lblErrorNumero" runat="server" CssClass="error" Text="La nueva contraseña debe contener al menos un número." Visible="false" /><br />
            <asp:Label ID="lblErrorCambioPassword" runat="server" CssClass="error" Text="Su contraseña ha vencido: ingrese una nueva." Visible="false" /><br />
            <asp:ValidationSummary ID="vsContrasena" runat="server" ValidationGroup="lgnLogin" CssClass="error" />
            <asp:Button ID="LoginButton" runat="server" CommandName="Login" Text="Cambiar" ValidationGroup="lgnLogin" />
            <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" OnClick="btnVolver_Click" />
        </LayoutTemplate>
    </asp:Login>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Login.aspx.vb" Inherits="ZalsaNex.Login" MasterPageFile="~/LayoutExterno.Master" %>
<asp:Content ID="cLogin" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <h2><asp:Label ID="lblBienvenido" runat="server" Text="Bienvenido" /></h2>
    <asp:Label ID="lblDatos" runat="server" Text="Ingrese su usuario y contraseña." />
    <asp:Label ID="lblNumeroIntentos" runat="server" Style="display:none" />
    <asp:Login ID="lgnLogin" runat="server" DisplayRememberMe="false">
        <LayoutTemplate>
            <table>
                <tr>
                    <td><asp:Label ID="UserNameLabel" runat="server" AssociatedControlID="UserName" Text="Usuario:" /></td>
                    <td><asp:TextBox ID="UserName" runat="server" />
                        <asp:RequiredFieldValidator ID="UserNameRequired" runat="server" ControlToValidate="UserName" ErrorMessage="El usuario es obligatorio." Text="*" ValidationGroup="lgnLogin" /></td>
                </tr>
                <tr>
                    <td><asp:Label ID="PasswordLabel" runat="server" AssociatedControlID="Password" Text="Contraseña:" /></td>
                    <td><asp:TextBox ID="Password" runat="server" TextMode="Password" />
                        <asp:RequiredFieldValidator ID="PasswordRequired" runat="server" ControlToValidate="Password" ErrorMessage="La contraseña es obligatoria." Text="*" ValidationGroup="lgnLogin" /></td>
                </tr>
            </table>
            <table id="idDatosUsuario" runat="server">
                <tr id="trNuevoPassword1" runat="server">
                    <td>Nueva contraseña:</td>
                    <td><asp:TextBox ID="txtNuevoPassword1" runat="server" TextMode="Password" /></td>
                </tr>
                <tr id="trNuevoPassword2" runat="server">
                    <td>Confirme la nueva contraseña:</td>
                    <td><asp:TextBox ID="txtNuevoPassword2" runat="server" TextMode="Password" />
                        <asp:CompareValidator ID="cvNuevoPassword" runat="server" ControlToValidate="txtNuevoPassword2" ControlToCompare="txtNuevoPassword1" ErrorMessage="Las contraseñas no coinciden." Text="*" ValidationGroup="lgnLogin" /></td>
                </tr>
            </table>
            <asp:Label ID="lblError" runat="server" CssClass="error" Text="Usuario o contraseña no válidos." Visible="false" /><br />
            <asp:Label ID="lblErrorActivo" runat="server" CssClass="error" Text="El usuario está inactivo." Visible="false" /><br />
            <asp:Label ID="lblErrorNumero" runat="server" CssClass="error" Text="La nueva contraseña debe contener al menos un número." Visible="false" /><br />
            <asp:Label ID="lblErrorCambioPassword" runat="server" CssClass="error" Text="Su contraseña ha vencido: ingrese una nueva." Visible="false" /><br />
            <asp:Button ID="LoginButton" runat="server" CommandName="Login" Text="Ingresar" ValidationGroup="lgnLogin" />
        </LayoutTemplate>
    </asp:Login>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AdministrarEmpresa.aspx.vb" Inherits="ZalsaNex.AdministrarEmpresa" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAdministrarEmpresa" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblAdmonEmpresa" runat="server" Text="Administración de la empresa" /></h2>
    <table>
        <tr><td><asp:ImageButton ID="imgTipoProceso" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkTipoProceso" runat="server" Text="Tipos de proceso" /></td>
            <td><asp:Label ID="lblTipoProceso" runat="server" Text="" /></td></tr>
        <tr><td><asp:ImageButton ID="imgMacroproceso" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlMacroproceso" runat="server" Text="Macroprocesos" /></td>
            <td><asp:Label ID="lblMacroproceso" runat="server" Text="" /></td></tr>
        <tr><td><asp:ImageButton ID="imgProceso" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlProceso" runat="server" Text="Procesos" /></td>
            <td><asp:Label ID="lblProceso" runat="server" Text="" /></td></tr>
        <tr><td><asp:ImageButton ID="imgZona" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlZonaGeografica" runat="server" Text="Zonas geográficas" /></td>
            <td><asp:Label ID="lblZonaGeografica" runat="server" Text="" /></td></tr>
        <tr><td><asp:ImageButton ID="imgArea" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlArea" runat="server" Text="Áreas organizacionales" /></td>
            <td><asp:Label ID="lblArea" runat="server" Text="" /></td></tr>
        <tr><td><asp:ImageButton ID="imgCargo" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlCargo" runat="server" Text="Cargos" /></td>
            <td><asp:Label ID="lblCargo" runat="server" Text="" /></td></tr>
        <tr><td><asp:ImageButton ID="imgFuncionario" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlFuncionario" runat="server" Text="Funcionarios" /></td>
            <td><asp:Label ID="lblFuncionario" runat="server" Text="" /></td></tr>
        <tr><td><asp:ImageButton ID="imgConfiguraCorreo" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkConfiguracionCorreo" runat="server" Text="Configuración del correo" /></td>
            <td><asp:Label ID="lblConfiguraCorreo" runat="server" Text="Servidor de correo saliente de la empresa" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

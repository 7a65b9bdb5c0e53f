<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ElementosConfiguracionSistema.aspx.vb" Inherits="ZalsaNex.ElementosConfiguracionSistema" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cElementosConfiguracionSistema" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblEditarParametrosGenerales" runat="server" Text="Elementos de configuración del sistema" /></h2>
    <table>
        <tr><td><asp:ImageButton ID="imgEditarEmpresa" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlMantenimientoEmpresa" runat="server" Text="Mantenimiento de la empresa" /></td>
            <td><asp:Label ID="lblMantenimientoEmpresa" runat="server" Text="Datos generales de la empresa" /></td></tr>
        <tr><td><asp:ImageButton ID="imgAdministracionEmpresa" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlAdministracionEmpresa" runat="server" Text="Administración de la empresa" /></td>
            <td><asp:Label ID="lblAdministracionEmpresa" runat="server" Text="Procesos, zonas, áreas, cargos, funcionarios y correo" /></td></tr>
        <tr><td><asp:ImageButton ID="imgElementosSGR" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlElementosSGR" runat="server" Text="Elementos del SGR" /></td>
            <td><asp:Label ID="lblElementosSGR" runat="server" Text="Catálogos del sistema de gestión de riesgos" /></td></tr>
        <tr><td><asp:ImageButton ID="imgParametrosSGR" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlParametrosSGR" runat="server" Text="Parámetros del SGR" /></td>
            <td><asp:Label ID="lblParametrosSGR" runat="server" Text="Parámetros de la metodología" /></td></tr>
        <tr><td><asp:ImageButton ID="imgPistasAuditoria" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlPistasAuditoria" runat="server" Text="Pistas de auditoría" /></td>
            <td><asp:Label ID="lblPistasAuditoria" runat="server" Text="Rastros de cambios en la base de datos" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

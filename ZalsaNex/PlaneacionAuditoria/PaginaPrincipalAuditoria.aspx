<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PaginaPrincipalAuditoria.aspx.vb" Inherits="ZalsaNex.PaginaPrincipalAuditoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPaginaPrincipalAuditoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Módulo de auditoría" /></h2>
    <table>
        <tr><td><asp:ImageButton ID="imgAuditoriaSGR" runat="server" AlternateText="Auditoría del SGR" /></td>
            <td><asp:LinkButton ID="lnkAuditoriaSGR" runat="server" Text="Auditoría del SGR" /></td>
            <td><asp:Label ID="lblAuditoriaSGR" runat="server" Text="Auditoría del sistema de gestión de riesgos" /></td></tr>
        <tr><td><asp:ImageButton ID="imgAuditoriaRERO" runat="server" AlternateText="Auditoría RERO" /></td>
            <td><asp:LinkButton ID="lnkAuditoriaRERO" runat="server" Text="Auditoría RERO" /></td>
            <td><asp:Label ID="lblAuditoriaRERO" runat="server" Text="Auditoría del registro de eventos de riesgo operativo" /></td></tr>
        <tr><td><asp:ImageButton ID="imgAuditoriaBCP" runat="server" AlternateText="Auditoría BCP" /></td>
            <td><asp:LinkButton ID="lnkAuditoriaBCP" runat="server" Text="Auditoría BCP" /></td>
            <td><asp:Label ID="lblAuditoriaBCP" runat="server" Text="Auditoría del plan de continuidad del negocio" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MenuPrincipalVerificacionSGR.aspx.vb" Inherits="ZalsaNex.MenuPrincipalVerificacionSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMenuPrincipalVerificacionSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Cumplimiento de controles" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Guías de cumplimiento de controles" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:ImageButton ID="imgSeleccionOficinas" runat="server" AlternateText="Generar guías" /></td>
            <td><asp:LinkButton ID="lnkSeleccionOficinas" runat="server" Text="Generar guías" /></td>
            <td><asp:Label ID="lblSeleccionOficinas" runat="server" Text="Estudio, áreas y oficinas a auditar y guías sin diligenciar" /></td></tr>
        <tr><td><asp:ImageButton ID="imgResponderGuia" runat="server" AlternateText="Responder guías" /></td>
            <td><asp:LinkButton ID="lnkResponderGuia" runat="server" Text="Responder guías" /></td>
            <td><asp:Label ID="lblResponderGuia" runat="server" Text="Diligenciar las guías de cumplimiento de controles" /></td></tr>
        <tr><td><asp:ImageButton ID="imgImprimirGuia" runat="server" AlternateText="Imprimir guías" /></td>
            <td><asp:LinkButton ID="lnkImprimirGuia" runat="server" Text="Imprimir guías diligenciadas" /></td>
            <td><asp:Label ID="lblImprimirGuia" runat="server" Text="Guías de cumplimiento de controles diligenciadas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgAnalisisInc" runat="server" AlternateText="Análisis de incumplimiento" /></td>
            <td><asp:LinkButton ID="lnkAnalisisInc" runat="server" Text="Análisis de incumplimiento" /></td>
            <td><asp:Label ID="lblAnalisisInc" runat="server" Text="Motivos de incumplimiento de los controles" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MenuPrincipalGuiaCumplNormaSGR.aspx.vb" Inherits="ZalsaNex.MenuPrincipalGuiaCumpNormaSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMenuPrincipalGuiaCumpNormaSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Cumplimiento de normas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Guías de cumplimiento de normas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:ImageButton ID="imgMantenimiento" runat="server" AlternateText="Capítulos y normas" /></td>
            <td><asp:LinkButton ID="lnkMantenimiento" runat="server" Text="Capítulos y normas" /></td>
            <td><asp:Label ID="lblMantenimiento" runat="server" Text="Mantenimiento de los capítulos y las normas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgSeleccionOficinas" runat="server" AlternateText="Generar guías" /></td>
            <td><asp:LinkButton ID="lnkSeleccionOficinas" runat="server" Text="Generar guías" /></td>
            <td><asp:Label ID="lblSeleccionOficinas" runat="server" Text="Áreas y oficinas a auditar y guías sin diligenciar" /></td></tr>
        <tr><td><asp:ImageButton ID="imgResponderGuia" runat="server" AlternateText="Responder guías" /></td>
            <td><asp:LinkButton ID="lnkResponderGuia" runat="server" Text="Responder guías" /></td>
            <td><asp:Label ID="lblResponderGuia" runat="server" Text="Diligenciar las guías de cumplimiento de normas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgImprimirGuia" runat="server" AlternateText="Imprimir guías" /></td>
            <td><asp:LinkButton ID="lnkImprimirGuia" runat="server" Text="Imprimir guías diligenciadas" /></td>
            <td><asp:Label ID="lblImprimirGuia" runat="server" Text="Guías de cumplimiento de normas diligenciadas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgAnalisisInc" runat="server" AlternateText="Análisis de incumplimiento" /></td>
            <td><asp:LinkButton ID="lnkAnalisisInc" runat="server" Text="Análisis de incumplimiento" /></td>
            <td><asp:Label ID="lblAnalisisInc" runat="server" Text="Motivos de incumplimiento de las normas" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

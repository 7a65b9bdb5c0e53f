<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerResultadosAuditoriaSGR.aspx.vb" Inherits="ZalsaNex.VerResultadosAuditoriaSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerResultadosAuditoriaSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de cumplimiento de controles" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Resultados de la auditoría de cumplimiento de controles" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:ImageButton ID="imgVerCumplAmenazas" runat="server" AlternateText="Cumplimiento por amenaza" /></td>
            <td><asp:LinkButton ID="lnkVerCumplAmenazas" runat="server" Text="Cumplimiento por amenaza y hallazgos" /></td>
            <td><asp:Label ID="lblVerCumplAmenazas" runat="server" Text="Cumplimiento de los controles por amenaza en cada oficina y sus hallazgos" /></td></tr>
        <tr><td><asp:ImageButton ID="imgVerCumplAreas" runat="server" AlternateText="Cumplimiento por área" /></td>
            <td><asp:LinkButton ID="lnkVerCumplAreas" runat="server" Text="Cumplimiento por área y oficina" /></td>
            <td><asp:Label ID="lblVerCumplAreas" runat="server" Text="Porcentaje de cumplimiento de los controles por área y por oficina" /></td></tr>
        <tr><td><asp:ImageButton ID="imgVerCumplEscenarios" runat="server" AlternateText="Cumplimiento por escenario" /></td>
            <td><asp:LinkButton ID="lnkVerCumplEscenarios" runat="server" Text="Cumplimiento por escenario" /></td>
            <td><asp:Label ID="lblVerCumplEscenarios" runat="server" Text="Porcentaje de cumplimiento de los controles por escenario" /></td></tr>
        <tr><td><asp:ImageButton ID="imgVerCumplCategorias" runat="server" AlternateText="Cumplimiento por categoría" /></td>
            <td><asp:LinkButton ID="lnkVerCumplCategorias" runat="server" Text="Cumplimiento por categoría" /></td>
            <td><asp:Label ID="lblVerCumplCategorias" runat="server" Text="Porcentaje de cumplimiento de los controles por categoría de riesgo" /></td></tr>
        <tr><td><asp:ImageButton ID="imgInformeAud" runat="server" AlternateText="Informe de auditoría" /></td>
            <td><asp:LinkButton ID="lnkImformeAud" runat="server" Text="Informe de auditoría" /></td>
            <td><asp:Label ID="lblInformeAud" runat="server" Text="Informe de la auditoría de cumplimiento de controles" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerResultadosAuditoriaNormas.aspx.vb" Inherits="ZalsaNex.VerResultadosAuditoriaNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerResultadosAuditoriaNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de cumplimiento de normas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Resultados de la auditoría de cumplimiento de normas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:ImageButton ID="imgVerCumplCapitulos" runat="server" AlternateText="Cumplimiento por capítulo" /></td>
            <td><asp:LinkButton ID="lnkVerCumplCapitulos" runat="server" Text="Cumplimiento por capítulo y hallazgos" /></td>
            <td><asp:Label ID="lblVerCumplCapitulos" runat="server" Text="Cumplimiento de las normas por capítulo en cada oficina y sus hallazgos" /></td></tr>
        <tr><td><asp:ImageButton ID="imgVerCumplAreas" runat="server" AlternateText="Cumplimiento por área" /></td>
            <td><asp:LinkButton ID="lnkVerCumplAreas" runat="server" Text="Cumplimiento por área y oficina" /></td>
            <td><asp:Label ID="lblVerCumplAreas" runat="server" Text="Porcentaje de cumplimiento de las normas por área y por oficina" /></td></tr>
        <tr><td><asp:ImageButton ID="imgInformeAud" runat="server" AlternateText="Informe de auditoría" /></td>
            <td><asp:LinkButton ID="lnkImformeAud" runat="server" Text="Informe de auditoría" /></td>
            <td><asp:Label ID="lblInformeAud" runat="server" Text="Informe de la auditoría de cumplimiento de normas" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="InformeAuditoriaCumplNormasParteB.aspx.vb" Inherits="ZalsaNex.InformeAuditoriaCumplNormasParteB" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cInformeAuditoriaCumplNormasParteB" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de normas / Informe de auditoría" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Informe de la auditoría de cumplimiento de normas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <telerik:ReportViewer ID="rvReporteGraficaInformeAudCumplNormas" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaInformeAudCumplNormas" />
    <br /><asp:LinkButton ID="lnkAnterior" runat="server" Text="&lt;&lt; Anterior" CausesValidation="false" /><br />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

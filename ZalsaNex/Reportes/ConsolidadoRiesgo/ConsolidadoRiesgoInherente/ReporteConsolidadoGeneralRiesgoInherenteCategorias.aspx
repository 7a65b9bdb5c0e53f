<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteConsolidadoGeneralRiesgoInherenteCategorias.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteCategorias" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteCategorias" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiPorCategorias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteCategorias"></telerik:ReportViewer>
</asp:Content>

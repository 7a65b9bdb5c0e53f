<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteConsolidadoGeneralRiesgoInherenteAreas.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiesgoInherenteAreasR" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteAreasR"></telerik:ReportViewer>
</asp:Content>

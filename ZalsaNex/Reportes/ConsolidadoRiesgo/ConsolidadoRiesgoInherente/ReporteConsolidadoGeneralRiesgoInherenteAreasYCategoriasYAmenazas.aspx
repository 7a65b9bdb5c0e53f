<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas"></telerik:ReportViewer>
</asp:Content>

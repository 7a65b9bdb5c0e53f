<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesTelerik.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesosYAmenazas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesosYAmenazas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesosYAmenazas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesosYAmenazas"></telerik:ReportViewer>
</asp:Content>

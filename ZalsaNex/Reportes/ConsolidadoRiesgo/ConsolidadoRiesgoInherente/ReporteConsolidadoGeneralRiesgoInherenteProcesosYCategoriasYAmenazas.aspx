<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesTelerik.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategoriasYAmenazas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteProcesosYCategoriasYAmenazas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiesgoInherentePorProcesosYCategoriasYAmenazas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategoriasYAmenazas"></telerik:ReportViewer>
</asp:Content>

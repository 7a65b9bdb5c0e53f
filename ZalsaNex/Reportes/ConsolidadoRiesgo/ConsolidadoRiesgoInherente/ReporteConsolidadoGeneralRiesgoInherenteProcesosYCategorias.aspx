<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesTelerik.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiesgoInherentePorProcesosYCategorias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesTelerik.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteProcesos" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteProcesos" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiesgoInherentePorProcesos" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteProcesos"></telerik:ReportViewer>
</asp:Content>

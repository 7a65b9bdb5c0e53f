<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistoricoMonitoreosBcpPorAreas.aspx.vb" Inherits="ZalsaNex.ReporteHistoricoMonitoreosBcpPorAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistoricoMonitoreosBcpPorAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistoricoMonitoreosBcpPorAreas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorAreas"></telerik:ReportViewer>
</asp:Content>

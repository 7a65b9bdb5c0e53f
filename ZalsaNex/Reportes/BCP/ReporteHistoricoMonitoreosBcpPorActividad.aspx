<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistoricoMonitoreosBcpPorActividad.aspx.vb" Inherits="ZalsaNex.ReporteHistoricoMonitoreosBcpPorActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistoricoMonitoreosBcpPorActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistoricoMonitoreosBcpPorActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorActividad"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistoricoMonitoreosBcpPorTipoAreas.aspx.vb" Inherits="ZalsaNex.ReporteHistoricoMonitoreosBcpPorTipoAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistoricoMonitoreosBcpPorTipoAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistoricoMonitoreosBcpPorTipoAreas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorTipoAreas"></telerik:ReportViewer>
</asp:Content>

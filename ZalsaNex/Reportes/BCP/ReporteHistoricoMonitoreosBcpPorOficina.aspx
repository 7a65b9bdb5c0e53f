<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistoricoMonitoreosBcpPorOficina.aspx.vb" Inherits="ZalsaNex.ReporteHistoricoMonitoreosBcpPorOficina" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistoricoMonitoreosBcpPorOficina" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistoricoMonitoreosBcpPorOficina" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorOficina"></telerik:ReportViewer>
</asp:Content>

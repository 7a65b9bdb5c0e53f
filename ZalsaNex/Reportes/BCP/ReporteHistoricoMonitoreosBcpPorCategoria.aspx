<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistoricoMonitoreosBcpPorCategoria.aspx.vb" Inherits="ZalsaNex.ReporteHistoricoMonitoreosBcpPorCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistoricoMonitoreosBcpPorCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistoricoMonitoreosBcpPorCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistoricoMonitoreosBcpPorCategoria"></telerik:ReportViewer>
</asp:Content>

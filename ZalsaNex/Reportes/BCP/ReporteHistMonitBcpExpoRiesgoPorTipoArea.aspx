<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistMonitBcpExpoRiesgoPorTipoArea.aspx.vb" Inherits="ZalsaNex.ReporteHistMonitBcpExpoRiesgoPorTipoArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistMonitBcpExpoRiesgoPorTipoArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistMonitBcpExpoRiesgoPorTipoArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorTipoArea"></telerik:ReportViewer>
</asp:Content>

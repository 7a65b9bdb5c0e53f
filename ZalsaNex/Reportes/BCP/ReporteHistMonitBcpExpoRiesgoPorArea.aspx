<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistMonitBcpExpoRiesgoPorArea.aspx.vb" Inherits="ZalsaNex.ReporteHistMonitBcpExpoRiesgoPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistMonitBcpExpoRiesgoPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistMonitBcpExpoRiesgoPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorArea"></telerik:ReportViewer>
</asp:Content>

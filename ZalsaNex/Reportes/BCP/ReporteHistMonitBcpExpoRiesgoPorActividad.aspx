<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistMonitBcpExpoRiesgoPorActividad.aspx.vb" Inherits="ZalsaNex.ReporteHistMonitBcpExpoRiesgoPorActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistMonitBcpExpoRiesgoPorActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistMonitBcpExpoRiesgoPorActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorActividad"></telerik:ReportViewer>
</asp:Content>

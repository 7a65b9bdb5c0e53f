<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHistMonitBcpExpoRiesgoPorCategoria.aspx.vb" Inherits="ZalsaNex.ReporteHistMonitBcpExpoRiesgoPorCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHistMonitBcpExpoRiesgoPorCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHistMonitBcpExpoRiesgoPorCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHistMonitBcpExpoRiesgoPorCategoria"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteSegAccionesMejBcpPorEstado.aspx.vb" Inherits="ZalsaNex.ReporteSegAccionesMejBcpPorEstado" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteSegAccionesMejBcpPorEstado" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteSegAccionesMejBcpPorEstado" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteSegAccionesMejBcpPorEstado"></telerik:ReportViewer>
</asp:Content>

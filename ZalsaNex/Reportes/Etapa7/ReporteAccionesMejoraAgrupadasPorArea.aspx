<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAccionesMejoraAgrupadasPorArea.aspx.vb" Inherits="ZalsaNex.ReporteAccionesMejoraAgrupadasPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAccionesMejoraAgrupadasPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAccionesMejoraPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAccionesMejoraAgrupadasPorArea"></telerik:ReportViewer>
</asp:Content>

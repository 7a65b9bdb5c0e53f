<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAccionesMejoramientoBcp.aspx.vb" Inherits="ZalsaNex.ReporteAccionesMejoramientoBcp" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAccionesMejoramientoBcp" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAccionesMejoramientoBcp" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAccionesMejoramientoBcp"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAnalisisEventoPorArea.aspx.vb" Inherits="ZalsaNex.ReporteAnalisisEventoPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAnalisisEventoPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAnalisisEventoPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAnalisisEventoPorArea"></telerik:ReportViewer>
</asp:Content>

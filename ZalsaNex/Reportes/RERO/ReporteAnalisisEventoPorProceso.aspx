<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAnalisisEventoPorProceso.aspx.vb" Inherits="ZalsaNex.ReporteAnalisisEventoPorProceso" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAnalisisEventoPorProceso" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAnalisisEventoPorProceso" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAnalisisEventoPorProceso"></telerik:ReportViewer>
</asp:Content>

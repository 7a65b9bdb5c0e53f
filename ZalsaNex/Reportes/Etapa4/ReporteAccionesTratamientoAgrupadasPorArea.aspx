<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAccionesTratamientoAgrupadasPorArea.aspx.vb" Inherits="ZalsaNex.ReporteAccionesTratamientoAgrupadasPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAccionesTratamientoAgrupadasPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAccionesTratamientoPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAccionesTratamientoAgrupadasPorArea"></telerik:ReportViewer>
</asp:Content>

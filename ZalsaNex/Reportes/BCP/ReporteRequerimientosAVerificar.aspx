<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRequerimientosAVerificar.aspx.vb" Inherits="ZalsaNex.ReporteRequerimientosAVerificar" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRequerimientosAVerificar" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRequerimientosAVerificar" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRequerimientosAVerificar"></telerik:ReportViewer>
</asp:Content>

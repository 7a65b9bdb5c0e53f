<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePromedioPEPorOficinasParaArea.aspx.vb" Inherits="ZalsaNex.ReportePromedioPEPorOficinasParaArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePromedioPEPorOficinasParaArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePromedioPEPorOficinasParaArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePromedioPEPorOficinasParaArea"></telerik:ReportViewer>
</asp:Content>

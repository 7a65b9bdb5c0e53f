<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePlaneacionSeguimientoAccionesBcp.aspx.vb" Inherits="ZalsaNex.ReportePlaneacionSeguimientoAccionesBcp" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePlaneacionSeguimientoAccionesBcp" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePlaneacionSeguimientoAccionesBcp" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePlaneacionSeguimientoAccionesBcp"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePlaneacionDelSeguimiento.2.aspx.vb" Inherits="ZalsaNex.ReportePlaneacionDelSeguimiento1" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePlaneacionDelSeguimiento1" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvPlaneacionSeguimientoAccionMejora" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.PlaneacionSeguimientoAccionMejora"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePlaneacionDelSeguimiento.aspx.vb" Inherits="ZalsaNex.ReportePlaneacionDelSeguimiento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePlaneacionDelSeguimiento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePlaneacionDelSeguimiento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePlaneacionDelSeguimiento"></telerik:ReportViewer>
</asp:Content>

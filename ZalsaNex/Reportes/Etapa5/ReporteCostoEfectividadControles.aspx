<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCostoEfectividadControles.aspx.vb" Inherits="ZalsaNex.ReporteCostoEfectividadControles" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCostoEfectividadControles" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCostoEfectividadControles" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCostoEfectividadControles"></telerik:ReportViewer>
</asp:Content>

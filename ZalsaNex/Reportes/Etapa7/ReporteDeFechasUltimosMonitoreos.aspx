<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Reportes.aspx.vb" Inherits="ZalsaNex.ReporteDeFechasUltimosMonitoreos" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteDeFechasUltimosMonitoreos" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteDeFechasUltimosMonitoreos" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteDeFechasUltimosMonitoreos"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteInformeAuditoriaSGR.aspx.vb" Inherits="ZalsaNex.ReporteInformeAuditoriaSGR" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteInformeAuditoriaSGR" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteInformeAuditoriaSGR" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteInformeAuditoriaSGR"></telerik:ReportViewer>
</asp:Content>

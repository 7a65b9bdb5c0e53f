<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteHallazgosAuditoriaSGR.aspx.vb" Inherits="ZalsaNex.ReporteHallazgosAuditoriaSGR" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteHallazgosAuditoriaSGR" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteHallazgosAuditoriaSGR" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteHallazgosAuditoriaSGR"></telerik:ReportViewer>
</asp:Content>

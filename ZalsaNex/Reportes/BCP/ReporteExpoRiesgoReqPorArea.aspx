<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteExpoRiesgoReqPorArea.aspx.vb" Inherits="ZalsaNex.ReporteExpoRiesgoReqPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteExpoRiesgoReqPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteExpoRiesgoReqPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorArea"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteExpoRiesgoReqPorTipoArea.aspx.vb" Inherits="ZalsaNex.ReporteExpoRiesgoReqPorTipoArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteExpoRiesgoReqPorTipoArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteExpoRiesgoReqPorTipoArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorTipoArea"></telerik:ReportViewer>
</asp:Content>

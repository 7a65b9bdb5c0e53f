<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasPorTipoControlRiesgo.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasPorTipoControlRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasPorTipoControlRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasPorTipoControlRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasPorTipoDeControlRiesgo"></telerik:ReportViewer>
</asp:Content>

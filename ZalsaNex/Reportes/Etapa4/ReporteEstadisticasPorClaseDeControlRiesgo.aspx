<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasPorClaseDeControlRiesgo.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasPorClaseDeControlRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasPorClaseDeControlRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasPorClaseDeControlRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasPorClaseDeControlRiesgo"></telerik:ReportViewer>
</asp:Content>

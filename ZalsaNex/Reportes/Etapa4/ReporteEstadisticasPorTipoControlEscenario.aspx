<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasPorTipoControlEscenario.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasPorTipoControlEscenario" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasPorTipoControlEscenario" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasPorTipoControlEscenario" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasPorTipoControlEscenario"></telerik:ReportViewer>
</asp:Content>

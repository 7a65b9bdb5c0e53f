<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasPorClaseDeControlEscenario.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasPorClaseDeControlEscenario" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasPorClaseDeControlEscenario" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasPorClaseDeControlEscenario" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasPorClaseDeControlEscenario"></telerik:ReportViewer>
</asp:Content>

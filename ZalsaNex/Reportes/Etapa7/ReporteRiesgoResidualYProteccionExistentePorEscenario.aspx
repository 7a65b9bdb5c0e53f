<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoResidualYProteccionExistentePorEscenario.aspx.vb" Inherits="ZalsaNex.ReporteRiesgoResidualYProteccionExistentePorEscenario" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRiesgoResidualYProteccionExistentePorEscenario" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRiesgoResidualYProteccionExistentePorEscenario" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRiesgoResidualYProteccionExistentePorEscenario"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario.aspx.vb" Inherits="ZalsaNex.ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario"></telerik:ReportViewer>
</asp:Content>

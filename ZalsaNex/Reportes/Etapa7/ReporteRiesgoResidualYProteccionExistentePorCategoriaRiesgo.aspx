<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo.aspx.vb" Inherits="ZalsaNex.ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo"></telerik:ReportViewer>
</asp:Content>

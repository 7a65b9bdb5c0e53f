<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoResidualYProteccionExistentePorArea.aspx.vb" Inherits="ZalsaNex.ReporteRiesgoResidualYProteccionExistentePorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRiesgoResidualYProteccionExistentePorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRiesgoResidualYProteccionExistentePorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRiesgoResidualYProteccionExistentePorArea"></telerik:ReportViewer>
</asp:Content>

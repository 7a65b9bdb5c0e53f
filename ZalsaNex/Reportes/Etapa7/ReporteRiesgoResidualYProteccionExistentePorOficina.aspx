<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoResidualYProteccionExistentePorOficina.aspx.vb" Inherits="ZalsaNex.ReporteRiesgoResidualYProteccionExistentePorOficina" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRiesgoResidualYProteccionExistentePorOficina" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRiesgoResidualYProteccionExistentePorOficina" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRiesgoResidualYProteccionExistentePorOficina"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoInherentePorCategoriaRiesgo.aspx.vb" Inherits="ZalsaNex.ReporteRiesgoInherentePorCategoriaRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRiesgoInherentePorCategoriaRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRiesgoInherentePorCategoriaRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRiesgoInherentePorCategoriaRiesgo"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePerfileriesgoInherentePorCategoriaRiesgo.aspx.vb" Inherits="ZalsaNex.ReportePerfileriesgoInherentePorCategoriaRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePerfileriesgoInherentePorCategoriaRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePerfileriesgoInherentePorCategoriaRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorCategoriaRiesgo"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePerfileriesgoInherentePorCategoriaRiesgoNivel2.aspx.vb" Inherits="ZalsaNex.ReportePerfileriesgoInherentePorCategoriaRiesgoNivel2" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePerfileriesgoInherentePorCategoriaRiesgoNivel2" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePerfileriesgoInherentePorCategoriaRiesgoNivel2" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorCategoriaRiesgoNivel2"></telerik:ReportViewer>
</asp:Content>

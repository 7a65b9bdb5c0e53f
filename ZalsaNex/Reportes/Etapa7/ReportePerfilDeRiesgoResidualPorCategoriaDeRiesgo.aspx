<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePerfilDeRiesgoResidualPorCategoriaDeRiesgo.aspx.vb" Inherits="ZalsaNex.ReportePerfilDeRiesgoResidualPorCategoriaDeRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePerfilDeRiesgoResidualPorCategoriaDeRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePerfilDeRiesgoResidualPorCategoriaDeRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePerfilDeRiesgoResidualPorCategoriaDeRiesgo"></telerik:ReportViewer>
</asp:Content>

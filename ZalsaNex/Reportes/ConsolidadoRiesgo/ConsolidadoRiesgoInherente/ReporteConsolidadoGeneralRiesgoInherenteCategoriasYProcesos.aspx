<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesTelerik.aspx.vb" Inherits="ZalsaNex.ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesos" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesos" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesos" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesos"></telerik:ReportViewer>
</asp:Content>

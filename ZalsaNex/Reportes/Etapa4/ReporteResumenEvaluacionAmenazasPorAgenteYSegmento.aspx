<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenEvaluacionAmenazasPorAgenteYSegmento.aspx.vb" Inherits="ZalsaNex.ReporteResumenEvaluacionAmenazasPorAgenteYSegmento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenEvaluacionAmenazasPorAgenteYSegmento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenEvaluacionAmenazasPorAgenteYSegmento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenEvaluacionAmenazasPorAgenteYSegmento"></telerik:ReportViewer>
</asp:Content>

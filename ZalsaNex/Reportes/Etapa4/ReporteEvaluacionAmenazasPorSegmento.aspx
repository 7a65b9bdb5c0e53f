<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEvaluacionAmenazasPorSegmento.aspx.vb" Inherits="ZalsaNex.ReporteEvaluacionAmenazasPorSegmento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEvaluacionAmenazasPorSegmento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEvaluacionAmenazasPorSegmento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEvaluacionAmenazasPorSegmento"></telerik:ReportViewer>
</asp:Content>

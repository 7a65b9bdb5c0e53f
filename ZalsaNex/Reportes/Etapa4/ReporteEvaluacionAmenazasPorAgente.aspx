<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEvaluacionAmenazasPorAgente.aspx.vb" Inherits="ZalsaNex.ReporteEvaluacionAmenazasPorAgente" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEvaluacionAmenazasPorAgente" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEvaluacionAmenazasPorAgente" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEvaluacionAmenazasPorAgente"></telerik:ReportViewer>
</asp:Content>

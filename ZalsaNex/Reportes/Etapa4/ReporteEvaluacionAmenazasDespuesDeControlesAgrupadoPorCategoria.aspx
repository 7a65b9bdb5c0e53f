<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria.aspx.vb" Inherits="ZalsaNex.ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria"></telerik:ReportViewer>
</asp:Content>

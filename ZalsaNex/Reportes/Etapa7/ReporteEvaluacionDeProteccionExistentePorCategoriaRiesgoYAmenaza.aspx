<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza"></telerik:ReportViewer>
</asp:Content>

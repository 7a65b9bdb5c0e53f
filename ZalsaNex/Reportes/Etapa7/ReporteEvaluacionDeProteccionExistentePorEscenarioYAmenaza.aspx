<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza"></telerik:ReportViewer>
</asp:Content>

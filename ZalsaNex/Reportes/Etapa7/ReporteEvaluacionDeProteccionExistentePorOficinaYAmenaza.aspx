<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza"></telerik:ReportViewer>
</asp:Content>

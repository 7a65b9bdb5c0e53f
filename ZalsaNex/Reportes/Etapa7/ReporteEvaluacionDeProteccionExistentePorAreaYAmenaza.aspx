<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEvaluacionDeProteccionExistentePorAreaYAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEvaluacionDeProteccionExistentePorAreaYAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteDocumentacionAmenazas.aspx.vb" Inherits="ZalsaNex.ReporteDocumentacionAmenazas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteDocumentacionAmenazas" ContentPlaceHolderID="MainContent" runat="server">
    <asp:Label ID="lblNoInfo" runat="server" style="display:none" Text="No hay información para mostrar en este reporte." />
    <telerik:ReportViewer ID="rvReporteDocumentacionAmenazas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteDocumentacionAmenazas"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteRiesgoAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRiesgoAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvRiesgoAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRiesgoAmenaza"></telerik:ReportViewer>
</asp:Content>

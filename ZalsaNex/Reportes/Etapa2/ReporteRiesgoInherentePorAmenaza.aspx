<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoInherentePorAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteRiesgoInherentePorAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRiesgoInherentePorAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRiesgoInherentePorAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRiesgoInherentePorAmenaza"></telerik:ReportViewer>
</asp:Content>

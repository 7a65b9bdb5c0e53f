<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRRAreasAgrupadasPorEscenarios.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRRAreasAgrupadasPorEscenarios" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRRAreasAgrupadasPorEscenarios" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRRAreasAgrupadasPorEscenarios" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRRAreasAgrupadasPorEscenarios"></telerik:ReportViewer>
</asp:Content>

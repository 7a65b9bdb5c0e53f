<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle"></telerik:ReportViewer>
</asp:Content>

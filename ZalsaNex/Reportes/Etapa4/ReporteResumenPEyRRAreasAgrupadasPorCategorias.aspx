<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRRAreasAgrupadasPorCategorias.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRRAreasAgrupadasPorCategorias" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRRAreasAgrupadasPorCategorias" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRRAreasAgrupadasPorCategorias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRRAreasAgrupadasPorCategorias"></telerik:ReportViewer>
</asp:Content>

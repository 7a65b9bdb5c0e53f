<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle"></telerik:ReportViewer>
</asp:Content>

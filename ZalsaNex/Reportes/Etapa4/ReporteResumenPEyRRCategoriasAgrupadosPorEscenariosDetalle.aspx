<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle"></telerik:ReportViewer>
</asp:Content>

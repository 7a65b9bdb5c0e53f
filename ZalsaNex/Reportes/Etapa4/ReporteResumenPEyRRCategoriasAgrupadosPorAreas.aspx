<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRRCategoriasAgrupadosPorAreas.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRRCategoriasAgrupadosPorAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRRCategoriasAgrupadosPorAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRRCategoriasAgrupadosPorAreas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRRCategoriasAgrupadosPorAreas"></telerik:ReportViewer>
</asp:Content>

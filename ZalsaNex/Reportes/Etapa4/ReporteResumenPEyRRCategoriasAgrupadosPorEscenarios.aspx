<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios.aspx.vb" Inherits="ZalsaNex.WebForm1" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cWebForm1" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRRCategoriasAgrupadosPorEscenarios" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios"></telerik:ReportViewer>
</asp:Content>

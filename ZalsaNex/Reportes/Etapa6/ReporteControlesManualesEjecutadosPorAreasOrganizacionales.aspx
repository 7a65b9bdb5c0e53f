<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteControlesManualesEjecutadosPorAreasOrganizacionales.aspx.vb" Inherits="ZalsaNex.ReporteControlesManualesEjecutadosPorAreasOrganizacionales" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteControlesManualesEjecutadosPorAreasOrganizacionales" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteControlesManualesEjecutadosPorAreasOrganizacionales" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteControlesManualesEjecutadosPorAreasOrganizacionales"></telerik:ReportViewer>
</asp:Content>

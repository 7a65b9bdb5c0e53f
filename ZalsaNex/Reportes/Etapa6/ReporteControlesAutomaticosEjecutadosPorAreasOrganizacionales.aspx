<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales.aspx.vb" Inherits="ZalsaNex.ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAreasOrganizacionales.aspx.vb" Inherits="ZalsaNex.ReporteAreasOrganizacionales" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAreasOrganizacionales" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvAreasOrganizacionales" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAreasOrganizacionales"></telerik:ReportViewer>
</asp:Content>

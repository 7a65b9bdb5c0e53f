<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRelacionEscenariosAreasOrganizacionales.aspx.vb" Inherits="ZalsaNex.ReporteRelacionEscenariosAreasOrganizacionales" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRelacionEscenariosAreasOrganizacionales" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRelacionEscenariosAreasOrganizacionales" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRelacionEscenariosAreasOrganizacionales"></telerik:ReportViewer>
</asp:Content>

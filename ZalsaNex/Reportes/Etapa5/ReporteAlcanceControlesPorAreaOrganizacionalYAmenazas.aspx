<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAlcanceControlesPorAreaOrganizacionalYAmenazas.aspx.vb" Inherits="ZalsaNex.ReporteAlcanceControlesPorAreaOrganizacionalYAmenazas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAlcanceControlesPorAreaOrganizacionalYAmenazas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAlcanceControlesPorAreaOrganizacionalYAmenazas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAlcanceControlesPorAreaOrganizacionalYAmenazas"></telerik:ReportViewer>
</asp:Content>

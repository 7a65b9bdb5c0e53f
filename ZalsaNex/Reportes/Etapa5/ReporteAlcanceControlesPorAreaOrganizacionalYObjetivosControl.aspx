<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl.aspx.vb" Inherits="ZalsaNex.ReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl"></telerik:ReportViewer>
</asp:Content>

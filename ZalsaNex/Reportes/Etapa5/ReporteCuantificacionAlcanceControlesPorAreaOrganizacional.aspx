<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCuantificacionAlcanceControlesPorAreaOrganizacional.aspx.vb" Inherits="ZalsaNex.ReporteCuantificacionAlcanceControlesPorAreaOrganizacional" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCuantificacionAlcanceControlesPorAreaOrganizacional" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCuantificacionAlcanceControlesPorAreaOrganizacional" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCuantificacionAlcanceControlesPorAreaOrganizacional"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteIncumplimientosPorAreaOrganizacional.aspx.vb" Inherits="ZalsaNex.ReporteIncumplimientosPorAreaOrganizacional" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteIncumplimientosPorAreaOrganizacional" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteIncumplimientosPorAreaOrganizacional" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteIncumplimientosPorAreaOrganizacional"></telerik:ReportViewer>
</asp:Content>

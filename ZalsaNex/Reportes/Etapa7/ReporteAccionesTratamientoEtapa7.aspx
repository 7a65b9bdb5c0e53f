<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAccionesTratamientoEtapa7.aspx.vb" Inherits="ZalsaNex.ReporteAccionesTratamientoEtapa7" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAccionesTratamientoEtapa7" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAccionesTratamientoEtapa7" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAccionesTratamientoEtapa7"></telerik:ReportViewer>
</asp:Content>

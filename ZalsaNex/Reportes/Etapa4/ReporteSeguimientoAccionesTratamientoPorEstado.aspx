<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteSeguimientoAccionesTratamientoPorEstado.aspx.vb" Inherits="ZalsaNex.ReporteSeguimientoAccionesTratamientoPorEstado" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteSeguimientoAccionesTratamientoPorEstado" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteSeguimientoAccionesTratamientoPorEstado" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteSeguimientoAccionesTratamientoPorEstado"></telerik:ReportViewer>
</asp:Content>

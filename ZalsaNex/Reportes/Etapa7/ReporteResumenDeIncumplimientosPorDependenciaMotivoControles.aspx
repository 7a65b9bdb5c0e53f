<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenDeIncumplimientosPorDependenciaMotivoControles.aspx.vb" Inherits="ZalsaNex.ReporteResumenDeIncumplimientosPorDependenciaMotivoControles" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenDeIncumplimientosPorDependenciaMotivoControles" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenDeIncumplimientosPorDependenciaMotivoControles" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenDeIncumplimientosPorDependenciaMotivoControles"></telerik:ReportViewer>
</asp:Content>

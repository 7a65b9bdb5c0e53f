<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteMotivosIncumplControlesPorArea.aspx.vb" Inherits="ZalsaNex.ReporteMotivosIncumplControlesPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteMotivosIncumplControlesPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteMotivosIncumplControlesPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteMotivosIncumplControlesPorArea"></telerik:ReportViewer>
</asp:Content>

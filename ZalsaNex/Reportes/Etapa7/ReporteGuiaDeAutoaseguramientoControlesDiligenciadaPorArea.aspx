<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteGuiaDeAutoaseguramientoControlesDiligenciadaPorArea.aspx.vb" Inherits="ZalsaNex.ReporteGuiaDeAutoaseguramientoControlesDiligenciadaPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteGuiaDeAutoaseguramientoControlesDiligenciadaPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteGuiaDeAutoaseguramientoControlesDiligenciadaPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGuiaDeAutoaseguramientoControlesDiligenciadaPorArea"></telerik:ReportViewer>
</asp:Content>

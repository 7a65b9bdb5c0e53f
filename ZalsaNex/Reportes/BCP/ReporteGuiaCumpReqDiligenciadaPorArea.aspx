<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteGuiaCumpReqDiligenciadaPorArea.aspx.vb" Inherits="ZalsaNex.ReporteGuiaCumpReqDiligenciadaPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteGuiaCumpReqDiligenciadaPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteGuiaCumpReqDiligenciadaPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGuiaCumpReqDiligenciadaPorArea"></telerik:ReportViewer>
</asp:Content>

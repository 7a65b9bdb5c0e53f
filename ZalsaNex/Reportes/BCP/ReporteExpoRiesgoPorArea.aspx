<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteExpoRiesgoPorArea.aspx.vb" Inherits="ZalsaNex.ReporteExpoRiesgoPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteExpoRiesgoPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteExpoRiesgoPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteExpoRiesgoPorArea"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteExpoRiesgoPorTipoArea.aspx.vb" Inherits="ZalsaNex.ReporteExpoRiesgoPorTipoArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteExpoRiesgoPorTipoArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteExpoRiesgoPorTipoArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteExpoRiesgoPorTipoArea"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteExpoRiesgoPorActividad.aspx.vb" Inherits="ZalsaNex.ReporteExpoRiesgoPorActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteExpoRiesgoPorActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteExpoRiesgoPorActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteExpoRiesgoPorActividad"></telerik:ReportViewer>
</asp:Content>

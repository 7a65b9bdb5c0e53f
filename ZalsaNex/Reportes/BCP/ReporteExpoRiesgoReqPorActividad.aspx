<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteExpoRiesgoReqPorActividad.aspx.vb" Inherits="ZalsaNex.ReporteExpoRiesgoReqPorActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteExpoRiesgoReqPorActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteExpoRiesgoReqPorActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteExpoRiesgoReqPorActividad"></telerik:ReportViewer>
</asp:Content>

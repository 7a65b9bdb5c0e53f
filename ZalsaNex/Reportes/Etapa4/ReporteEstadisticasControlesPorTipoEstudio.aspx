<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasControlesPorTipoEstudio.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasControlesPorTipoEstudio" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasControlesPorTipoEstudio" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasControlesPorTipoEstudio" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasControlesPorTipoEstudio"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasPorEstadoAccionDeMejoramieno.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasPorEstadoAccionDeMejoramieno" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasPorEstadoAccionDeMejoramieno" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasPorEstadoAccionDeMejoramieno" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasPorEstadoAccionDeMejoramieno"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasPorTipoControlArea.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasPorTipoControlArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasPorTipoControlArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasPorTipoControlArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasPorTipoControlArea"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasPorClaseDeControlArea.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasPorClaseDeControlArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasPorClaseDeControlArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasPorClaseDeControlArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasPorClaseDeControlArea"></telerik:ReportViewer>
</asp:Content>

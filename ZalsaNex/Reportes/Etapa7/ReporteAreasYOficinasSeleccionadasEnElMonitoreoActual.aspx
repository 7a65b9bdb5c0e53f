<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual.aspx.vb" Inherits="ZalsaNex.ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAreasYOficinasSeleccionadasEnElMonitoreoActual" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAreasYOficinasSeleccionadasEnElMonitoreoActual" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual"></telerik:ReportViewer>
</asp:Content>

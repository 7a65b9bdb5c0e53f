<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticaObjetivosControlEscenario.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticaObjetivosControlEscenario" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticaObjetivosControlEscenario" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticaObjetivosControlEscenario" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticaObjetivosControlEscenario"></telerik:ReportViewer>
</asp:Content>

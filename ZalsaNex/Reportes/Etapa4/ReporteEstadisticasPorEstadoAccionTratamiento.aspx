<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasPorEstadoAccionTratamiento.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasPorEstadoAccionTratamiento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasPorEstadoAccionTratamiento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasPorEstadoAccionTratamiento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasPorEstadoAccionTratamiento"></telerik:ReportViewer>
</asp:Content>

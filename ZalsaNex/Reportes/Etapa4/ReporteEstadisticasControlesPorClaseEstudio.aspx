<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstadisticasControlesPorClaseEstudio.aspx.vb" Inherits="ZalsaNex.ReporteEstadisticasControlesPorClaseEstudio" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstadisticasControlesPorClaseEstudio" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstadisticasControlesPorClaseEstudio" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstadisticasControlesPorClaseEstudio"></telerik:ReportViewer>
</asp:Content>

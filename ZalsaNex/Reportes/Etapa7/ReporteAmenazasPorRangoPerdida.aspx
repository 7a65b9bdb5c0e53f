<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAmenazasPorRangoPerdida.aspx.vb" Inherits="ZalsaNex.ReporteAmenazasPorRangoPerdida" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenazasPorRangoPerdida" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAmenazasPorRangoPerdida" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazasPorRangoPerdida"></telerik:ReportViewer>
</asp:Content>

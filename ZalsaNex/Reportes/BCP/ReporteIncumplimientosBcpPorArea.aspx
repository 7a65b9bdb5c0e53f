<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteIncumplimientosBcpPorArea.aspx.vb" Inherits="ZalsaNex.ReporteIncumplimientosBcpPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteIncumplimientosBcpPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteIncumplimientosBcpPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteIncumplimientosBcpPorArea"></telerik:ReportViewer>
</asp:Content>

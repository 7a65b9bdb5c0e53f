<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteGuiaCumplimientoNormasSinDiligenciar.aspx.vb" Inherits="ZalsaNex.ReporteGuiaCumplimientoNormasSinDiligenciar" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteGuiaCumplimientoNormasSinDiligenciar" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteGuiaCumplimientoNormasSinDiligenciar" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGuiaCumplimientoNormasSinDiligenciar"></telerik:ReportViewer>
</asp:Content>

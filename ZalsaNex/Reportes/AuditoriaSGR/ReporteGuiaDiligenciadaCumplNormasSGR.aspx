<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteGuiaDiligenciadaCumplNormasSGR.aspx.vb" Inherits="ZalsaNex.ReporteGuiaDiligenciadaCumplNormasSGR" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteGuiaDiligenciadaCumplNormasSGR" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteGuiaDiligenciadaCumplNormasSGR" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGuiaDiligenciadaCumplNormasSGR"></telerik:ReportViewer>
</asp:Content>

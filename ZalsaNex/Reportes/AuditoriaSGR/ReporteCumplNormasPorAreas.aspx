<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCumplNormasPorAreas.aspx.vb" Inherits="ZalsaNex.ReporteCumplNormasPorAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCumplNormasPorAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCumplNormasPorAreas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCumplNormasPorAreas"></telerik:ReportViewer>
</asp:Content>

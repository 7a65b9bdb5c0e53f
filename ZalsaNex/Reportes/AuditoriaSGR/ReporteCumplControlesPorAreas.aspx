<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCumplControlesPorAreas.aspx.vb" Inherits="ZalsaNex.ReporteCumplControlesPorAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCumplControlesPorAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCumplControlesPorAreas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCumplControlesPorAreas"></telerik:ReportViewer>
</asp:Content>

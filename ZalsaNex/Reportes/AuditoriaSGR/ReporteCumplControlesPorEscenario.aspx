<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCumplControlesPorEscenario.aspx.vb" Inherits="ZalsaNex.ReporteCumplControlesPorEscenario" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCumplControlesPorEscenario" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCumplControlesPorEscenario" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCumplControlesPorEscenario"></telerik:ReportViewer>
</asp:Content>

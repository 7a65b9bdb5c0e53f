<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteObjetivosControlEscenario.aspx.vb" Inherits="ZalsaNex.ReporteObjetivosControlEscenario" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteObjetivosControlEscenario" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteObjetivosControlEscenario" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteObjetivosControlEscenario"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgosCriticosAplicablesAlEGR.aspx.vb" Inherits="ZalsaNex.ReporteRiesgosCriticosAplicablesAlEGR" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRiesgosCriticosAplicablesAlEGR" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRiesgosCriticosAplicablesAlEGR" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRiesgosCriticosAplicablesAlEGR"></telerik:ReportViewer>
</asp:Content>

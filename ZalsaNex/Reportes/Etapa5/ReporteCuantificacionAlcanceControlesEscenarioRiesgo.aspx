<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCuantificacionAlcanceControlesEscenarioRiesgo.aspx.vb" Inherits="ZalsaNex.ReporteCuantificacionAlcanceControlesEscenarioRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCuantificacionAlcanceControlesEscenarioRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCuantificacionAlcanceControlesEscenarioRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCuantificacionAlcanceControlesEscenarioRiesgo"></telerik:ReportViewer>
</asp:Content>

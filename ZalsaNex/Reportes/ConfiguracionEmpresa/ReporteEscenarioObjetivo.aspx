<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEscenarioObjetivo.aspx.vb" Inherits="ZalsaNex.ReporteEscenarioObjetivo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEscenarioObjetivo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvEscenarioObjetivo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEscenarioObjetivo"></telerik:ReportViewer>
</asp:Content>

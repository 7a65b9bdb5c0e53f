<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAmenazasDependenciasEscenarios.aspx.vb" Inherits="ZalsaNex.ReporteAmenazasDependenciasEscenarios" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenazasDependenciasEscenarios" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAmenazasEscenariosCategorias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazasEscenariosCategorias"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteLocalizacionAmenazasEscenariosCategorias.aspx.vb" Inherits="ZalsaNex.ReporteLocalizacionAmenazasEscenariosCategorias" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteLocalizacionAmenazasEscenariosCategorias" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteLocalizacionAmenazasEscenariosCategorias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteLocalizacionAmenazasEscenariosCategorias"></telerik:ReportViewer>
</asp:Content>

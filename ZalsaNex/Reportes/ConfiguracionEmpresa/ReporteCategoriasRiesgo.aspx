<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCategoriasRiesgo.aspx.vb" Inherits="ZalsaNex.ReporteCategoriasRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCategoriasRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvCategoriasRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCategoriasriesgo"></telerik:ReportViewer>
</asp:Content>

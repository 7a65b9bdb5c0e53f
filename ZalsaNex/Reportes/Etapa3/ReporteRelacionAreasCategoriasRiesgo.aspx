<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRelacionAreasCategoriasRiesgo.aspx.vb" Inherits="ZalsaNex.ReporteRelacionAreasCategoriasRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRelacionAreasCategoriasRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRelacionAreasCategoriasRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRelacionAreasCategoriasRiesgo"></telerik:ReportViewer>
</asp:Content>

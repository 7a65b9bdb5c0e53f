<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRelacionEscenariosCategoriasRiesgo.aspx.vb" Inherits="ZalsaNex.ReporteRelacionEscenariosCategoriasRiesgo" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRelacionEscenariosCategoriasRiesgo" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRelacionEscenariosCategoriasRiesgo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRelacionEscenariosCategoriasRiesgo"></telerik:ReportViewer>
</asp:Content>

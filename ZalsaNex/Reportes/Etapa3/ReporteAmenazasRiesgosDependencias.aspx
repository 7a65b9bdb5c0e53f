<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAmenazasRiesgosDependencias.aspx.vb" Inherits="ZalsaNex.ReporteAmenazasRiesgosDependencias" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenazasRiesgosDependencias" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAmenazasRiesgosDependencias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazasRiesgosDependencias"></telerik:ReportViewer>
</asp:Content>

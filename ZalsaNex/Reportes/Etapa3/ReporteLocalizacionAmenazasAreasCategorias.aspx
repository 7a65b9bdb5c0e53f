<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteLocalizacionAmenazasAreasCategorias.aspx.vb" Inherits="ZalsaNex.ReporteLocalizacionAmenazasAreasCategorias" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteLocalizacionAmenazasAreasCategorias" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteLocalizacionAmenazasAreasCategorias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteLocalizacionAmenazasAreasCategorias"></telerik:ReportViewer>
</asp:Content>

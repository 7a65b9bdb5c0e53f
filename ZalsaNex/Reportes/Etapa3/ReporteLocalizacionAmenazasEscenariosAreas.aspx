<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteLocalizacionAmenazasEscenariosAreas.aspx.vb" Inherits="ZalsaNex.ReporteLocalizacionAmenazasEscenariosAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteLocalizacionAmenazasEscenariosAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteLocalizacionAmenazasEscenariosAreas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteLocalizacionAmenazasEscenariosAreas"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAmenazas.aspx.vb" Inherits="ZalsaNex.ReporteAmenazas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenazas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvAmenazas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazas"></telerik:ReportViewer>
</asp:Content>

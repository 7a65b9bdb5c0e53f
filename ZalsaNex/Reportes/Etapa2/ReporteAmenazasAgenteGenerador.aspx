<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Reportes.aspx.vb" Inherits="ZalsaNex.ReporteAmenazasAgenteGenerador" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenazasAgenteGenerador" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAmenazasAgenteGenerador" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazasAgenteGenerador"></telerik:ReportViewer>
</asp:Content>

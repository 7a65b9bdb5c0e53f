<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAmenazaControl.aspx.vb" Inherits="ZalsaNex.ReporteAmenzaControl" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenzaControl" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvAmenazaControl" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazaControl"></telerik:ReportViewer>
</asp:Content>

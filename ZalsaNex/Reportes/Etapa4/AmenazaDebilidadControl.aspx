<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AmenazaDebilidadControl.aspx.vb" Inherits="ZalsaNex.AmenazaDebilidadControl" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cAmenazaDebilidadControl" ContentPlaceHolderID="MainContent" runat="server">
    <asp:Label ID="lblNoInfo" runat="server" Text="No hay información para mostrar en este reporte." />
    <telerik:ReportViewer ID="rvAmenazaDebilidadControl" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.AmenazaDebilidadControl"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAccionesTratamiento.aspx.vb" Inherits="ZalsaNex.ReporteAccionesTratamiento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAccionesTratamiento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAccionesTratamiento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAccionesTratamiento"></telerik:ReportViewer>
</asp:Content>

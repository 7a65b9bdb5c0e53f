<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEmpresas.aspx.vb" Inherits="ZalsaNex.ReporteEmpresas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEmpresas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvEmpresas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEmpresas"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteControles.aspx.vb" Inherits="ZalsaNex.ReporteControles" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteControles" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteControles" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteControles"></telerik:ReportViewer>
</asp:Content>

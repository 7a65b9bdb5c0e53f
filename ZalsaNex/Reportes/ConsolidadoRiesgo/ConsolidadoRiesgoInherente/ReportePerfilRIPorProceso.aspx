<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesTelerik.aspx.vb" Inherits="ZalsaNex.ReportePerfilRIPorProceso" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePerfilRIPorProceso" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePerfilRIPorProceso" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePerfilRIPorProceso"></telerik:ReportViewer>
</asp:Content>

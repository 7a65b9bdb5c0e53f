<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEscenarios.aspx.vb" Inherits="ZalsaNex.ReporteEscenarios" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEscenarios" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvEscenarios" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEscenarios"></telerik:ReportViewer>
</asp:Content>

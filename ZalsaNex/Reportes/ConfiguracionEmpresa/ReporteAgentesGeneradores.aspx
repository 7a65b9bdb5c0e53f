<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/Reportes.Master" CodeBehind="ReporteAgentesGeneradores.aspx.vb" Inherits="ZalsaNex.ReporteAgentesGeneradores" %>
<asp:Content ID="cSiguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cAnterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cPrincipal" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvAgentesGeneradores" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAgentesGeneradores">
    </telerik:ReportViewer>
</asp:Content>

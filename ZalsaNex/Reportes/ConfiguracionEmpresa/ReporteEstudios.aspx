<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/Reportes.Master" CodeBehind="ReporteEstudios.aspx.vb" Inherits="ZalsaNex.ReporteEstudios" %>
<asp:Content ID="cSiguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cAnterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cPrincipal" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvEstudios" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstudios">
    </telerik:ReportViewer>
</asp:Content>

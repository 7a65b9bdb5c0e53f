<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/Reportes.Master" CodeBehind="ReporteTipoImpacto.aspx.vb" Inherits="ZalsaNex.ReporteTipoImpacto" %>
<asp:Content ID="cSiguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cAnterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cPrincipal" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvTipoImpacto" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.TipoImpacto">
    </telerik:ReportViewer>
</asp:Content>

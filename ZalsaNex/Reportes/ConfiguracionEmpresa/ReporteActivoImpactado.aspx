<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/Reportes.Master" CodeBehind="ReporteActivoImpactado.aspx.vb" Inherits="ZalsaNex.ReporteActivoImpactado" %>
<asp:Content ID="cSiguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cAnterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cPrincipal" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvActivoImpactado" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteActivoImpactado">
    </telerik:ReportViewer>
</asp:Content>

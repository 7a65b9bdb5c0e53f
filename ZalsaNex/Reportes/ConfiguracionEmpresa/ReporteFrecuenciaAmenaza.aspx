<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/Reportes.Master" CodeBehind="ReporteFrecuenciaAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteFrecuenciaAmenaza" %>
<asp:Content ID="cSiguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cAnterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cPrincipal" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvFrecuenciaAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteFrecuenciaAmenaza">
    </telerik:ReportViewer>
</asp:Content>

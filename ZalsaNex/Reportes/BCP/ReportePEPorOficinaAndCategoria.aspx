<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorOficinaAndCategoria.aspx.vb" Inherits="ZalsaNex.ReportePEPorOficinaAndCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorOficinaAndCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorOficinaAndCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorOficinaAndCategoria"></telerik:ReportViewer>
</asp:Content>

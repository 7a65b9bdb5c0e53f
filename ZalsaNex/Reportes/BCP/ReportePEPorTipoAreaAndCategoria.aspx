<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorTipoAreaAndCategoria.aspx.vb" Inherits="ZalsaNex.ReportePEPorTipoAreaAndCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorTipoAreaAndCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorTipoAreaAndCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorTipoAreaAndCategoria"></telerik:ReportViewer>
</asp:Content>

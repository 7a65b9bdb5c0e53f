<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorAreaAndCategoria.aspx.vb" Inherits="ZalsaNex.ReportePEPorAreaAndCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorAreaAndCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorAreaAndCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorAreaAndCategoria"></telerik:ReportViewer>
</asp:Content>

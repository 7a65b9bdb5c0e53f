<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorArea.aspx.vb" Inherits="ZalsaNex.ReportePEPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorArea"></telerik:ReportViewer>
</asp:Content>

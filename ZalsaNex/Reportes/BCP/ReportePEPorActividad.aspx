<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorActividad.aspx.vb" Inherits="ZalsaNex.ReportePEPorActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorActividad"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorAreaAndActividad.aspx.vb" Inherits="ZalsaNex.ReportePEPorAreaAndActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorAreaAndActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorAreaAndActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorAreaAndActividad"></telerik:ReportViewer>
</asp:Content>

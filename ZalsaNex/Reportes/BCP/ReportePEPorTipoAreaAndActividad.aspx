<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorTipoAreaAndActividad.aspx.vb" Inherits="ZalsaNex.ReportePEPorTipoAreaAndActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorTipoAreaAndActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorTipoAreaAndActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorTipoAreaAndActividad"></telerik:ReportViewer>
</asp:Content>

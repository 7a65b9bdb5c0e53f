<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorOficinaAndActividad.aspx.vb" Inherits="ZalsaNex.ReportePEPorOficinaAndActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorOficinaAndActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorOficinaAndActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorOficinaAndActividad"></telerik:ReportViewer>
</asp:Content>

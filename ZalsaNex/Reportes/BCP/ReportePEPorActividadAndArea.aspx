<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorActividadAndArea.aspx.vb" Inherits="ZalsaNex.ReportePEPorActividadAndArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorActividadAndArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorActividadAndArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorActividadAndArea"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorActividadAndCategoria.aspx.vb" Inherits="ZalsaNex.ReportePEPorActividadAndCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorActividadAndCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorActividadAndCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorActividadAndCategoria"></telerik:ReportViewer>
</asp:Content>

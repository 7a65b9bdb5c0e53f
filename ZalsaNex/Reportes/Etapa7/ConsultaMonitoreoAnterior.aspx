<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsultaMonitoreoAnterior.aspx.vb" Inherits="ZalsaNex.ConsultaMonitoreoAnterior" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cConsultaMonitoreoAnterior" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvMonitoreoAnterior" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ConsultaMonitoreoAnterior"></telerik:ReportViewer>
</asp:Content>

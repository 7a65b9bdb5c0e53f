<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MonitoreoAnteriorAmenaza.aspx.vb" Inherits="ZalsaNex.MonitoreoAnteriorAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cMonitoreoAnteriorAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvMonitoreo" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.MonitoreoAnteriorAmenaza"></telerik:ReportViewer>
</asp:Content>

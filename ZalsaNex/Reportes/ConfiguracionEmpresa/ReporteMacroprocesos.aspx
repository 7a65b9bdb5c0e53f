<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteMacroprocesos.aspx.vb" Inherits="ZalsaNex.ReporteMacroprocesos" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteMacroprocesos" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvMacroProcesos" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteMacroprocesos"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteObjetivosControl.aspx.vb" Inherits="ZalsaNex.ReporteObjetivosControl" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteObjetivosControl" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvObjetivosControl" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteObjetivosControl"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteOficinas.aspx.vb" Inherits="ZalsaNex.ReporteOficinas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteOficinas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteOficinas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteOficinas"></telerik:ReportViewer>
</asp:Content>

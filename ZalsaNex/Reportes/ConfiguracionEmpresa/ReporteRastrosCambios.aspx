<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRastrosCambios.aspx.vb" Inherits="ZalsaNex.ReporteRastrosCambios" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRastrosCambios" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRastrosCambios" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRastrosCambios"></telerik:ReportViewer>
</asp:Content>

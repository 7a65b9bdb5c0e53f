<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteGuiaDeAutoaseguramientoDeControlesPorArea.aspx.vb" Inherits="ZalsaNex.ReporteGuiaDeAutoaseguramientoDeControlesPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteGuiaDeAutoaseguramientoDeControlesPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteGuiaDeAutoaseguramientoDeControlesPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGuiaDeAutoaseguramientoDeControlesPorArea"></telerik:ReportViewer>
</asp:Content>

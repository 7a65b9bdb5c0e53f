<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePerfileriesgoInherentePorAreaNivel2.aspx.vb" Inherits="ZalsaNex.ReportePerfileriesgoInherentePorAreaNivel2" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePerfileriesgoInherentePorAreaNivel2" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePerfileriesgoInherentePorAreaNivel2" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorAreaNivel2"></telerik:ReportViewer>
</asp:Content>

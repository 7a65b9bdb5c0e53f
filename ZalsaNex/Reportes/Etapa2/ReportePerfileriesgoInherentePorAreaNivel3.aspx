<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePerfileriesgoInherentePorAreaNivel3.aspx.vb" Inherits="ZalsaNex.ReportePerfileriesgoInherentePorAreaNivel3" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePerfileriesgoInherentePorAreaNivel3" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePerfileriesgoInherentePorAreaNivel3" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorAreaNivel3"></telerik:ReportViewer>
</asp:Content>

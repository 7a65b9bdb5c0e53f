<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePerfileriesgoInherentePorArea.aspx.vb" Inherits="ZalsaNex.ReportePerfileriesgoInherentePorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePerfileriesgoInherentePorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePerfileriesgoInherentePorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorArea"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorTipoAreaBcp.aspx.vb" Inherits="ZalsaNex.ReportePEPorTipoAreaBcp" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorTipoAreaBcp" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorTipoAreaBcp" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorTipoAreaBcp"></telerik:ReportViewer>
</asp:Content>

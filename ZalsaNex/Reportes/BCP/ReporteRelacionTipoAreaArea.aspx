<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRelacionTipoAreaArea.aspx.vb" Inherits="ZalsaNex.ReporteRelacionTipoAreaArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRelacionTipoAreaArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRelacionTipoAreaArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRelacionTipoAreaArea"></telerik:ReportViewer>
</asp:Content>

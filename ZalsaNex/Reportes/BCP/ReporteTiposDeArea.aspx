<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteTiposDeArea.aspx.vb" Inherits="ZalsaNex.ReporteTiposDeArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteTiposDeArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteTiposDeArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteTiposDeArea"></telerik:ReportViewer>
</asp:Content>

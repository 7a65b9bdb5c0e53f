<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCostoControlesPorAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteCostoControlesPorAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCostoControlesPorAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCostoControlesPorAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCostoControlesPorAmenaza"></telerik:ReportViewer>
</asp:Content>

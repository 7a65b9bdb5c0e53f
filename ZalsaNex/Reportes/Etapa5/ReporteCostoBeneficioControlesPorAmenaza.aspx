<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCostoBeneficioControlesPorAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteCostoBeneficioControlesPorAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCostoBeneficioControlesPorAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCostoBeneficioControlesPorAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCostoBeneficioControlesPorAmenaza"></telerik:ReportViewer>
</asp:Content>

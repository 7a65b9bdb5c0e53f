<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCargos.aspx.vb" Inherits="ZalsaNex.ReporteCargos" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCargos" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvCargos" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCargos"></telerik:ReportViewer>
</asp:Content>

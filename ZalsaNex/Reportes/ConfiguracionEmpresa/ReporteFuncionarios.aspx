<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteFuncionarios.aspx.vb" Inherits="ZalsaNex.ReporteFuncionarios" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteFuncionarios" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvFuncionarios" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteFuncionarios"></telerik:ReportViewer>
</asp:Content>

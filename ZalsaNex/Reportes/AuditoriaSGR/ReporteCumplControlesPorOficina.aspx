<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCumplControlesPorOficina.aspx.vb" Inherits="ZalsaNex.ReporteCumplControlesPorOficina" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCumplControlesPorOficina" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCumplControlesPorOficina" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCumplControlesPorOficina"></telerik:ReportViewer>
</asp:Content>

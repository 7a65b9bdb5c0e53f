<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCumplControlesPorCategoria.aspx.vb" Inherits="ZalsaNex.ReporteCumplControlesPorCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCumplControlesPorCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCumplControlesPorCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCumplControlesPorCategoria"></telerik:ReportViewer>
</asp:Content>

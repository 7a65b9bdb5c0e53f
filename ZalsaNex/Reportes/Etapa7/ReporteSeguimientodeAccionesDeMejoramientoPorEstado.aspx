<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteSeguimientodeAccionesDeMejoramientoPorEstado.aspx.vb" Inherits="ZalsaNex.ReporteSeguimientodeAccionesDeMejoramientoPorEstado" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteSeguimientodeAccionesDeMejoramientoPorEstado" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteSeguimientodeAccionesDeMejoramientoPorEstado" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteSeguimientodeAccionesDeMejoramientoPorEstado"></telerik:ReportViewer>
</asp:Content>

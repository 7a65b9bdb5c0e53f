<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteControlesQueSatisfacenObjetivosDeControl.aspx.vb" Inherits="ZalsaNex.ReporteControlesQueSatisfacenObjetivosDeControl" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteControlesQueSatisfacenObjetivosDeControl" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteControlesQueSatisfacenObjetivosDeControl" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteControlesQueSatisfacenObjetivosDeControl"></telerik:ReportViewer>
</asp:Content>

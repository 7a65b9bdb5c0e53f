<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRelacionCategoriaRequerimiento.aspx.vb" Inherits="ZalsaNex.ReporteRelacionCategoriaRequerimiento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRelacionCategoriaRequerimiento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRelacionCategoriaRequerimiento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRelacionCategoriaRequerimiento"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Detalle.aspx.vb" Inherits="ZalsaNex.ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Detalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantidadCuantiaPerdidasCategoriaRiesgo_Detalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantidadCuantiaPerdidasCategoriaRiesgo_Detalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Detalle"></telerik:ReportViewer>
</asp:Content>

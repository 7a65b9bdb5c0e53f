<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen.aspx.vb" Inherits="ZalsaNex.ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen_"></telerik:ReportViewer>
</asp:Content>

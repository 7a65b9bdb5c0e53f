<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantCuantiaPerdidasCategoriaPorRango_Detalle.aspx.vb" Inherits="ZalsaNex.ReporteCantCuantiaPerdidasCategoriaPorRango_Detalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantCuantiaPerdidasCategoriaPorRango_Detalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantCuantiaPerdidasCategoriaPorRango_Detalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasCategoriaPorRango_Detalle"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantCuantiaPerdidasCategoriaPorRango_Resumen.aspx.vb" Inherits="ZalsaNex.ReporteCantCuantiaPerdidasCategoriaPorRango_Resumen" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantCuantiaPerdidasCategoriaPorRango_Resumen" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantCuantiaPerdidasCategoriaPorRango_Resumen" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasCategoriaPorRango_Resumen"></telerik:ReportViewer>
</asp:Content>

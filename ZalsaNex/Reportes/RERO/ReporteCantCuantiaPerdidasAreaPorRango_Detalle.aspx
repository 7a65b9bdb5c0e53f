<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantCuantiaPerdidasAreaPorRango_Detalle.aspx.vb" Inherits="ZalsaNex.ReporteCantCuantiaPerdidasAreaPorRango_Detalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantCuantiaPerdidasAreaPorRango_Detalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantCuantiaPerdidasAreaPorRango_Detalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasAreaPorRango_Detalle"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantCuantiaPerdidasAreaPorRango_Resumen.aspx.vb" Inherits="ZalsaNex.ReporteCantCuantiaPerdidasAreaPorRango_Resumen" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantCuantiaPerdidasAreaPorRango_Resumen" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantCuantiaPerdidasAreaPorRango_Resumen" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasAreaPorRango_Resumen"></telerik:ReportViewer>
</asp:Content>

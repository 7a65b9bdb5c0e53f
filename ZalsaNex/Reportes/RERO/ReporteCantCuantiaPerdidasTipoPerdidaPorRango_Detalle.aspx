<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Detalle.aspx.vb" Inherits="ZalsaNex.ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Detalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantCuantiaPerdidasTipoPerdidaPorRango_Detalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantCuantiaPerdidasTipoPerdidaPorRango_Detalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Detalle"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle.aspx.vb" Inherits="ZalsaNex.ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle"></telerik:ReportViewer>
</asp:Content>

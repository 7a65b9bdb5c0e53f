<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen.aspx.vb" Inherits="ZalsaNex.ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen"></telerik:ReportViewer>
</asp:Content>

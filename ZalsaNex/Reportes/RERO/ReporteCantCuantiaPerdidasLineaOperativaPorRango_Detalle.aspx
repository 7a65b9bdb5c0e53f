<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantCuantiaPerdidasLineaOperativaPorRango_Detalle.aspx.vb" Inherits="ZalsaNex.ReporteCantCuantiaPerdidasLineaOperativaPorRango_Detalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantCuantiaPerdidasLineaOperativaPorRango_Detalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantCuantiaPerdidasLineaOperativaPorRango_Detalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasLineaOperativaPorRango_Detalle"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen.aspx.vb" Inherits="ZalsaNex.ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen"></telerik:ReportViewer>
</asp:Content>

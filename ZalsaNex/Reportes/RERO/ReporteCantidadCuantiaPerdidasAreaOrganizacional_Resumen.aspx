<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen.aspx.vb" Inherits="ZalsaNex.ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen"></telerik:ReportViewer>
</asp:Content>

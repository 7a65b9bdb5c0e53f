<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle.aspx.vb" Inherits="ZalsaNex.ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorCategoriaAndActividad.aspx.vb" Inherits="ZalsaNex.ReportePEPorCategoriaAndActividad" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorCategoriaAndActividad" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorCategoriaAndActividad" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorCategoriaAndActividad"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportePEPorCategoriaAndArea.aspx.vb" Inherits="ZalsaNex.ReportePEPorCategoriaAndArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReportePEPorCategoriaAndArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePEPorCategoriaAndArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePEPorCategoriaAndArea"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Reportes.aspx.vb" Inherits="ZalsaNex.ReporteFichaTecnicaAplicacion" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteFichaTecnicaAplicacion" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteFichaTecnicaAplicacion" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteFichaTecnicaAplicacion"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteActividadesClave.aspx.vb" Inherits="ZalsaNex.ReporteActividadesClave" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteActividadesClave" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteActividadesClave" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteActividadesClave"></telerik:ReportViewer>
</asp:Content>

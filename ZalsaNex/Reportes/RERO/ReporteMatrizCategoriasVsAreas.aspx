<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteMatrizCategoriasVsAreas.aspx.vb" Inherits="ZalsaNex.ReporteMatrizCategoriasVsAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteMatrizCategoriasVsAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteMatrizCategoriasVsAreas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteMatrizCategoriasVsAreas"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteMatrizCategoriasVsAgentes.aspx.vb" Inherits="ZalsaNex.ReporteMatrizCategoriasVsAgentes" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteMatrizCategoriasVsAgentes" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteMatrizCategoriasVsAgentes" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteMatrizCategoriasVsAgentes"></telerik:ReportViewer>
</asp:Content>

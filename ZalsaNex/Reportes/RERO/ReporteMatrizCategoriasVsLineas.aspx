<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteMatrizCategoriasVsLineas.aspx.vb" Inherits="ZalsaNex.ReporteMatrizCategoriasVsLineas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteMatrizCategoriasVsLineas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteMatrizCategoriasVsLineas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteMatrizCategoriasVsLineas"></telerik:ReportViewer>
</asp:Content>

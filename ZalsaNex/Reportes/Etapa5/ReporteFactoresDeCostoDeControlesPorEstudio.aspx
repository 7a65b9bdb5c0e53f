<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteFactoresDeCostoDeControlesPorEstudio.aspx.vb" Inherits="ZalsaNex.ReporteFactoresDeCostoDeControlesPorEstudio" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteFactoresDeCostoDeControlesPorEstudio" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteFactoresDeCostoDeControlesPorEstudio" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteFactoresDeCostoDeControlesPorEstudio"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/Reportes.Master" CodeBehind="ReporteRangosPerdida.aspx.vb" Inherits="ZalsaNex.ReporteRangosPerdida" %>
<asp:Content ID="cSiguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cAnterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cPrincipal" ContentPlaceHolderID="MainContent" runat="server">
    <asp:Button ID="btnVolver" runat="server" Text="Volver a los rangos" />
    <telerik:ReportViewer ID="rvRangosPerdida" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.RangosPerdida">
    </telerik:ReportViewer>
    <telerik:ReportViewer ID="rvRangoPerdidaEconomica" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRangosPerdida">
    </telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAlcanceControlesPorEscenarioYAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteAlcanceControlesPorEscenarioYAmenaza" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAlcanceControlesPorEscenarioYAmenaza" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAlcanceControlesPorEscenarioYAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAlcanceControlesPorEscenarioYAmenaza"></telerik:ReportViewer>
</asp:Content>

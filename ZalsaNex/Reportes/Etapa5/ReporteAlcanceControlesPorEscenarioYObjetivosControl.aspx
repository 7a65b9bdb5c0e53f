<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAlcanceControlesPorEscenarioYObjetivosControl.aspx.vb" Inherits="ZalsaNex.ReporteAlcanceControlesPorEscenarioYObjetivosControl" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAlcanceControlesPorEscenarioYObjetivosControl" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAlcanceControlesPorEscenarioYObjetivosControl" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAlcanceControlesPorEscenarioYObjetivosControl"></telerik:ReportViewer>
</asp:Content>

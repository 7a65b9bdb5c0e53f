<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteGeneralEvaluacionDespuesDeControlesComparacion1.aspx.vb" Inherits="ZalsaNex.ReporteGeneralEvaluacionDespuesDeControlesComparacion1" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
    <asp:LinkButton ID="lnkSiguiente" runat="server" Text="Siguiente" />
    <asp:Label ID="lblSiguiente" runat="server" />
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteGeneralEvaluacionDespuesDeControlesComparacion1" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteGeneralEvaluacionDespuesDeControlesComparacion1" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGeneralEvaluacionDespuesDeControlesComparacion1"></telerik:ReportViewer>
</asp:Content>

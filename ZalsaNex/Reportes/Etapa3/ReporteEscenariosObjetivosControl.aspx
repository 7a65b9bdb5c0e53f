<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEscenariosObjetivosControl.aspx.vb" Inherits="ZalsaNex.ReporteEscenariosObjetivosControl" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEscenariosObjetivosControl" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEscenariosObjetivosControl" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEscenariosObjetivosControl"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAmenazasQueRequierenAccionesDeMejoramiento.aspx.vb" Inherits="ZalsaNex.ReporteAmenazasQueRequierenAccionesDeMejoramiento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenazasQueRequierenAccionesDeMejoramiento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAmenazasQueRequierenAccionesDeMejoramiento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazasQueRequierenAccionesDeMejoramiento"></telerik:ReportViewer>
</asp:Content>

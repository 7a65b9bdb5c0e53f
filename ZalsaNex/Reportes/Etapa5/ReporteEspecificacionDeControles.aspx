<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEspecificacionDeControles.aspx.vb" Inherits="ZalsaNex.ReporteEspecificacionDeControles" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEspecificacionDeControles" ContentPlaceHolderID="MainContent" runat="server">
    <asp:Label ID="lblNoInfo" runat="server" Text="No hay información para mostrar en este reporte." />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <telerik:ReportViewer ID="rvReporteEspecificacionDeControles" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEspecificacionDeControles"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles.aspx.vb" Inherits="ZalsaNex.ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles"></telerik:ReportViewer>
</asp:Content>

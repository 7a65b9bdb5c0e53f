<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRREscenariosAgrupadosPorAreas.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRREscenariosAgrupadosPorAreas" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRREscenariosAgrupadosPorAreas" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRREscenariosAgrupadosPorAreas" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRREscenariosAgrupadosPorAreas"></telerik:ReportViewer>
</asp:Content>

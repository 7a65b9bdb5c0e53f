<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRREscenariosAgrupadosPorCategorias.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRREscenariosAgrupadosPorCategorias" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRREscenariosAgrupadosPorCategorias" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRREscenariosAgrupadosPorCategorias" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRREscenariosAgrupadosPorCategorias"></telerik:ReportViewer>
</asp:Content>

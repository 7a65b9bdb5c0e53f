<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle"></telerik:ReportViewer>
</asp:Content>

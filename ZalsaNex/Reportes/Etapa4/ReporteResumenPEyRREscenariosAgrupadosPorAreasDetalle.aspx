<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle.aspx.vb" Inherits="ZalsaNex.ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle"></telerik:ReportViewer>
</asp:Content>

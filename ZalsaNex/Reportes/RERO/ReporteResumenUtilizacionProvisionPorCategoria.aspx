<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenUtilizacionProvisionPorCategoria.aspx.vb" Inherits="ZalsaNex.ReporteResumenUtilizacionProvisionPorCategoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenUtilizacionProvisionPorCategoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenUtilizacionProvisionPorCategoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenUtilizacionProvisionPorCategoria"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAreasYOficinasSelEnElMonitoreoBcpActual.aspx.vb" Inherits="ZalsaNex.ReporteAreasYOficinasSelEnElMonitoreoBcpActual" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAreasYOficinasSelEnElMonitoreoBcpActual" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAreasYOficinasSelEnElMonitoreoBcpActual" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAreasYOficinasSelEnElMonitoreoBcpActual"></telerik:ReportViewer>
</asp:Content>

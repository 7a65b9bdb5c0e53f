<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRangosEvaluacionDelphy.aspx.vb" Inherits="ZalsaNex.ReporteRangosEvaluacionDelphy" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRangosEvaluacionDelphy" ContentPlaceHolderID="MainContent" runat="server">
    <asp:Label ID="lblNoInfo" runat="server" style="display:none" Text="No hay información para mostrar en este reporte." />
    <telerik:ReportViewer ID="rvReporteRangosEvaluacionDelphy" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRangosEvaluacionDelphy"></telerik:ReportViewer>
</asp:Content>

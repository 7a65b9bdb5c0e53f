<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteGuiaDeCumplimientoDeReqPorArea.aspx.vb" Inherits="ZalsaNex.ReporteGuiaDeCumplimientoDeReqPorArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteGuiaDeCumplimientoDeReqPorArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteGuiaDeCumplimientoDeReqPorArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGuiaDeCumplimientoDeReqPorArea"></telerik:ReportViewer>
</asp:Content>

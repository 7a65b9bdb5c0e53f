<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteEstPorEstadoAccionesMejBcp.aspx.vb" Inherits="ZalsaNex.ReporteEstPorEstadoAccionesMejBcp" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteEstPorEstadoAccionesMejBcp" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteEstPorEstadoAccionesMejBcp" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteEstPorEstadoAccionesMejBcp"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRelacionActividadRequerimiento.aspx.vb" Inherits="ZalsaNex.ReporteRelacionActividadRequerimiento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRelacionActividadRequerimiento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRelacionActividadRequerimiento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRelacionActividadRequerimiento"></telerik:ReportViewer>
</asp:Content>

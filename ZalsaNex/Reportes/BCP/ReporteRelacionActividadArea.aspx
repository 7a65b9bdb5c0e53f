<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRelacionActividadArea.aspx.vb" Inherits="ZalsaNex.ReporteRelacionActividadArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteRelacionActividadArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteRelacionActividadArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteRelacionActividadArea"></telerik:ReportViewer>
</asp:Content>

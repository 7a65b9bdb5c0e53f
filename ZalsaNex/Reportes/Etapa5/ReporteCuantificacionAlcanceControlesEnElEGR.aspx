<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteCuantificacionAlcanceControlesEnElEGR.aspx.vb" Inherits="ZalsaNex.ReporteCuantificacionAlcanceControlesEnElEGR" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteCuantificacionAlcanceControlesEnElEGR" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteCuantificacionAlcanceControlesEnElEGR" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteCuantificacionAlcanceControlesEnElEGR"></telerik:ReportViewer>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAmenazasEscenarioDependencia.aspx.vb" Inherits="ZalsaNex.ReporteAmenazasEscenarioDependencia" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenazasEscenarioDependencia" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAmenazasEscenarioDependencia" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazasEscenarioDependencia"></telerik:ReportViewer>
</asp:Content>

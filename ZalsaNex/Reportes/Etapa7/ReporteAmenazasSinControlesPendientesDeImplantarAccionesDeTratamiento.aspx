<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento.aspx.vb" Inherits="ZalsaNex.ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento"></telerik:ReportViewer>
</asp:Content>

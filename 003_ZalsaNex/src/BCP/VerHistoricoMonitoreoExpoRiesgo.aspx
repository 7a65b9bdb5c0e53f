<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerHistoricoMonitoreoExpoRiesgo.aspx.vb" Inherits="ZalsaNex.VerHistoricoMonitoreoExpoRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerHistoricoMonitoreoExpoRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <table>
        <tr><td><asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" /></td></tr>
        <tr><td><asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" /></td></tr>
        <tr><td><asp:Label ID="lblRuta" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td></tr>
        <tr><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblPaso" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblHistoricoMonitoreo" runat="server" Text="Historico Monitoreo" /></td></tr>
        <tr><td><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblSeleccion" runat="server" Text="Seleccion" /></td></tr>
        <tr><td><asp:RadioButtonList ID="rblElemento" runat="server" RepeatDirection="Horizontal" AutoPostBack="true" /></td></tr>
        <tr id="trTipoAreas" runat="server">
        </tr>
        <tr><td><asp:GridView ID="gvTipoArea" runat="server" AutoGenerateColumns="true" CssClass="grilla" /></td></tr>
        <tr id="trAreas" runat="server">
        </tr>
        <tr><td><asp:GridView ID="gvAreas" runat="server" AutoGenerateColumns="true" CssClass="grilla" /></td></tr>
        <tr id="trActividades" runat="server">
        </tr>
        <tr><td><asp:GridView ID="gvEscenarios" runat="server" AutoGenerateColumns="true" CssClass="grilla" /></td></tr>
        <tr id="trCategorias" runat="server">
        </tr>
        <tr><td><asp:GridView ID="gvCategorias" runat="server" AutoGenerateColumns="true" CssClass="grilla" /></td></tr>
        <tr><td><asp:Label ID="lblPeriodoMonitoreo" runat="server" Text="Periodo Monitoreo" /></td></tr>
        <tr><td><asp:Label ID="lblElemento" runat="server" /></td></tr>
        <tr><td><table id="tblElemento" runat="server"><tr><td></td></tr></table></td></tr>
        <tr><td><asp:GridView ID="gvMonitoreos" runat="server" AutoGenerateColumns="true" CssClass="grilla" /></td></tr>
        <tr><td><telerik:ReportViewer ID="rvReporteGraficaHistoricoMonitoreosBcpExpoRiesgo" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo" /></td></tr>
        <tr><td><asp:Button ID="btnReporte" runat="server" Visible="false" Text="Reporte" /></td></tr>
        <tr><td><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" /></td></tr>
    </table>
</asp:Content>

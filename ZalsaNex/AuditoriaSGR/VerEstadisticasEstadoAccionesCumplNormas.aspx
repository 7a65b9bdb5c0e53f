<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerEstadisticasEstadoAccionesCumplNormas.aspx.vb" Inherits="ZalsaNex.VerEstadisticasEstadoAccionesCumplNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerEstadisticasEstadoAccionesCumplNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento / Estadísticas" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblVerEstadisticasAM" runat="server" Text="Estadísticas del estado de las acciones de mejoramiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaEstadistEstadoAccMejCumplNormas" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaEstadistEstadoAccMejCumplNormas" />
    <br />
    <asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="1" Text="Seguimiento de las acciones por estado" />
        <asp:ListItem Value="2" Text="Estadísticas por estado de las acciones" />
    </asp:DropDownList>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

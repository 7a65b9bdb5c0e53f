<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerEstadisticasEstAccBcp.aspx.vb" Inherits="ZalsaNex.VerEstadisticasEstAccBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerEstadisticasEstAccBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblAnterior" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPasoSiete" runat="server" Text="Paso Siete" />
    <asp:Label ID="lblVerEstadisticasAM" runat="server" Text="Ver Estadisticas AM" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaEstadistEstadosAccMejBcp" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaEstadistEstadosAccMejBcp" />
    <asp:DropDownList ID="drpReportes" runat="server"><asp:ListItem Value="1" Text="Seguimiento de las acciones de mejoramiento por estado" /><asp:ListItem Value="2" Text="Estadísticas por estado de las acciones de mejoramiento" /></asp:DropDownList>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>

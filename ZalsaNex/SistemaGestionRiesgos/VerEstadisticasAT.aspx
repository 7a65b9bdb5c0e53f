<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerEstadisticasAT.aspx.vb" Inherits="ZalsaNex.VerEstadisticasAT" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerEstadisticasAT" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblTipoPlan" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaCuatro" runat="server" Visible="false" Text="Etapa 4 &gt; Plan de manejo del riesgo residual &gt; Estadísticas de las acciones de tratamiento" /></div>
    <div><asp:Label ID="lblRutaSiete" runat="server" Visible="false" Text="Etapa 7 &gt; Plan de mejoramiento &gt; Estadísticas de las acciones de mejoramiento" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoCuatro" runat="server" Visible="false" Text="Paso 4.3" /></div>
    <div><asp:Label ID="lblPasoSiete" runat="server" Visible="false" Text="Paso 7.3" /></div>
    <div><asp:Label ID="lblVerEstadisticasAT" runat="server" Visible="false" Text="Estadísticas del estado de las acciones de tratamiento" /></div>
    <div><asp:Label ID="lblVerEstadisticasAM" runat="server" Visible="false" Text="Estadísticas del estado de las acciones de mejoramiento" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaEstadisiticaEstadoAcciones" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaEstadisticasEstadosAT" /></div>
    <div><asp:DropDownList ID="drpReportes" runat="server"><asp:ListItem Value="1" Text="Seguimiento de las acciones por estado" /><asp:ListItem Value="2" Text="Estadísticas por estado de las acciones" /></asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

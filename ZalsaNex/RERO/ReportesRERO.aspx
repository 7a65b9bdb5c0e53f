<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesRERO.aspx.vb" Inherits="ZalsaNex.ReportesRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Reportes" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Reportes RERO" /><br />
    <asp:Label ID="lblReportesRERO" runat="server" Text="Seleccione el reporte." /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblDetalleEPRO" runat="server" Text="Detalle de eventos de pérdida por riesgo operativo" /><br />
    <asp:DropDownList ID="drpDetalleEPRO" runat="server" AutoPostBack="true"><asp:ListItem Value=" " Text="" /><asp:ListItem Value="1" Text="Categoría de riesgo - resumen" /><asp:ListItem Value="2" Text="Categoría de riesgo - detalle" /><asp:ListItem Value="3" Text="Utilización de provisión por categoría" /><asp:ListItem Value="4" Text="Línea operativa - resumen" /><asp:ListItem Value="5" Text="Línea operativa - detalle" /><asp:ListItem Value="6" Text="Tipo de pérdida - resumen" /><asp:ListItem Value="7" Text="Tipo de pérdida - detalle" /><asp:ListItem Value="8" Text="Área organizacional - resumen" /><asp:ListItem Value="9" Text="Área organizacional - detalle" /><asp:ListItem Value="10" Text="Zona geográfica - resumen" /><asp:ListItem Value="11" Text="Zona geográfica - detalle" /></asp:DropDownList>
    <asp:Label ID="lblDetalleEPROPorPeriodo" runat="server" Text="Detalle por periodo" /><br />
    <asp:DropDownList ID="drpDetalleEPROPorPeriodo" runat="server" AutoPostBack="true"><asp:ListItem Value=" " Text="" /><asp:ListItem Value="1" Text="Categoría de riesgo - resumen" /><asp:ListItem Value="2" Text="Categoría de riesgo - detalle" /><asp:ListItem Value="3" Text="Línea operativa - resumen" /><asp:ListItem Value="4" Text="Línea operativa - detalle" /><asp:ListItem Value="5" Text="Tipo de pérdida - resumen" /><asp:ListItem Value="6" Text="Tipo de pérdida - detalle" /><asp:ListItem Value="7" Text="Área organizacional - resumen" /><asp:ListItem Value="8" Text="Área organizacional - detalle" /><asp:ListItem Value="9" Text="Zona geográfica - resumen" /><asp:ListItem Value="10" Text="Zona geográfica - detalle" /></asp:DropDownList>
    <asp:Label ID="lblDetalleEPROPorRangosCuantias" runat="server" Text="Detalle por rangos de cuantías" /><br />
    <asp:DropDownList ID="drpDetalleEPROPorRangosCuantias" runat="server" AutoPostBack="true"><asp:ListItem Value=" " Text="" /><asp:ListItem Value="1" Text="Categoría de riesgo - resumen" /><asp:ListItem Value="2" Text="Categoría de riesgo - detalle" /><asp:ListItem Value="3" Text="Línea operativa - resumen" /><asp:ListItem Value="4" Text="Línea operativa - detalle" /><asp:ListItem Value="5" Text="Tipo de pérdida - resumen" /><asp:ListItem Value="6" Text="Tipo de pérdida - detalle" /><asp:ListItem Value="7" Text="Área organizacional - resumen" /><asp:ListItem Value="8" Text="Área organizacional - detalle" /><asp:ListItem Value="9" Text="Zona geográfica - resumen" /><asp:ListItem Value="10" Text="Zona geográfica - detalle" /></asp:DropDownList>
    <asp:Label ID="lblMatricesPerdidasXRiesgoOperativo" runat="server" Text="Matrices de pérdidas por riesgo operativo" /><br />
    <asp:DropDownList ID="drpMatricesPerdidasXRiesgoOperativo" runat="server" AutoPostBack="true"><asp:ListItem Value=" " Text="" /><asp:ListItem Value="1" Text="Categorías vs. agentes generadores" /><asp:ListItem Value="2" Text="Categorías vs. áreas" /><asp:ListItem Value="3" Text="Categorías vs. líneas operativas" /></asp:DropDownList>
    <asp:Label ID="lblAnalisis" runat="server" Text="Análisis de eventos" /><br />
    <asp:RadioButtonList ID="rblSelTipoReporte" runat="server" AutoPostBack="true" RepeatDirection="Horizontal"><asp:ListItem Value="1" Text="Por área" /><asp:ListItem Value="2" Text="Por proceso" /></asp:RadioButtonList>
    <asp:DropDownList ID="drpElemento" runat="server" AutoPostBack="true" Visible="false" />
    <asp:Label ID="lblNoElemento" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblDe" runat="server" Visible="false" Text="Desde" /><br />
    <asp:TextBox ID="txtDe" runat="server" Visible="false" />
    <asp:Button ID="btnFechaDesde" runat="server" Visible="false" Text="..." />
    <asp:Label ID="lblHasta" runat="server" Visible="false" Text="Hasta" /><br />
    <asp:TextBox ID="txtHasta" runat="server" Visible="false" />
    <asp:Button ID="btnFechaHasta" runat="server" Visible="false" Text="..." />
    <asp:Calendar ID="cdFechaDesde" runat="server" Visible="false" />
    <asp:Calendar ID="cdFechaHasta" runat="server" Visible="false" />
    <asp:Button ID="btnAceptar" runat="server" Visible="false" Text="Aceptar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>

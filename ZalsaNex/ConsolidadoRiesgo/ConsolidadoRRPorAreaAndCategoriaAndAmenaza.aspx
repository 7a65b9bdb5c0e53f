<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorAreaAndCategoriaAndAmenaza.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorAreaAndCategoriaAndAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorAreaAndCategoriaAndAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioCategoria" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdCategoriaRiesgo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaGral" runat="server" Text="Consolidado de riesgo residual general" Visible="false" /></div>
    <div><asp:Label ID="lblRutaPT" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGral" runat="server" Text="Vista general" Visible="false" /></div>
    <div><asp:Label ID="lblPasoTP" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblConsolidadoPerfilRRProcesoCategoriaAmenazas" runat="server" Text="Consolidado de riesgo residual por área, categoría y amenaza" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="" /></div>
    <div><asp:Label ID="lblCategoria" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvRRGralAreaCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idAmenaza" EmptyDataText="No hay amenazas con riesgo residual monitoreado">
        <Columns>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoGralRRAreaCategoriaAmenaza" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoGralRRAreaCategoriaAmenaza"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoTipoProcesoRRAreaCategoriaAmenaza" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoTipoProcesoRRAreaCategoriaAmenaza"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

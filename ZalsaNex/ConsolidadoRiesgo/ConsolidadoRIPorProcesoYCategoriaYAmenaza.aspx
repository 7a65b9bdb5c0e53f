<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRIPorProcesoYCategoriaYAmenaza.aspx.vb" Inherits="ZalsaNex.ConsolidadoRIPorProcesoYCategoriaYAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRIPorProcesoYCategoriaYAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblidEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioCategoria" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaGeneral" runat="server" Text="Consolidado de riesgo inherente general" Visible="false" /></div>
    <div><asp:Label ID="lblRutaTipoProceso" runat="server" Text="Consolidado de riesgo inherente por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGeneral" runat="server" Text="Vista general" Visible="false" /></div>
    <div><asp:Label ID="lblPasoTipoProceso" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblConsolidadoRIGeneralProceso" runat="server" Text="Consolidado de riesgo inherente por proceso, categoría y amenaza" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblProceso" runat="server" Text="" /></div>
    <div><asp:Label ID="lblCategoria" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvRIAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idAmenaza" EmptyDataText="No hay datos de riesgo inherente para mostrar">
        <Columns>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="riesgoInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="descripcionRiesgoInherente" HeaderText="Significado" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblRI" runat="server" Text="Gráfica de riesgo inherente" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoGeneralRIPorProcesosYCategoriasYAmenazas" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoGeneralRIPorProcesosYCategoriasYAmenazas"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

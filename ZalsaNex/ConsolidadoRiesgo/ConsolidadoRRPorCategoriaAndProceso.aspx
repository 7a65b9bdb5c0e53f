<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorCategoriaAndProceso.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorCategoriaAndProceso" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorCategoriaAndProceso" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdCategoriaRiesgo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaGral" runat="server" Text="Consolidado de riesgo residual general" Visible="false" /></div>
    <div><asp:Label ID="lblRutaTP" runat="server" Text="Consolidado de riesgo residual por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGral" runat="server" Text="Vista general" Visible="false" /></div>
    <div><asp:Label ID="lblPasoTP" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblConsolidadoRRGeneralProceso" runat="server" Text="Consolidado de riesgo residual por categoría y proceso" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblCategoria" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvRRGeneralCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudio" EmptyDataText="No hay procesos con riesgo residual monitoreado">
        <Columns>
            <asp:BoundField DataField="nombreEstudio" HeaderText="Proceso" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idEstudio") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:LinkButton ID="lnkRR" runat="server" Text="Gráfica de riesgo residual" CausesValidation="false" /></div>
    <div><asp:LinkButton ID="lnkTotalAmenazas" runat="server" Text="Gráfica de total de amenazas" CausesValidation="false" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoGralRRCategoriaProceso" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoGralRRCategoriaProceso"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasGralRRCategoriaProceso" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasGralRRCategoriaProceso"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

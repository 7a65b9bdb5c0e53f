<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorCategoria.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorCategoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorCategoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaGral" runat="server" Text="Consolidado de riesgo residual general" Visible="false" /></div>
    <div><asp:Label ID="lblRutaTP" runat="server" Text="Consolidado de riesgo residual por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGral" runat="server" Text="Vista general" Visible="false" /></div>
    <div><asp:Label ID="lblPasoTP" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblConsolidadoRRGeneralProceso" runat="server" Text="Consolidado de riesgo residual por categoría" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblNoProcesos" runat="server" Text="No hay categorías con riesgo residual monitoreado" Visible="false" /></div>
    <div><asp:GridView ID="gvRRGeneralCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCategoriaRiesgo" EmptyDataText="No hay categorías con riesgo residual monitoreado">
        <Columns>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idCategoriaRiesgo") %>' Text="Ver procesos" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:LinkButton ID="lnkRR" runat="server" Text="Gráfica de riesgo residual" CausesValidation="false" /></div>
    <div><asp:LinkButton ID="lnkTotalAmenazas" runat="server" Text="Gráfica de total de amenazas" CausesValidation="false" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoGralRRCategoria" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoGralRRCategoria"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasGralRRCategoria" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasGralRRCategoria"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoTipoProcesoRRCategoria" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoTipoProcesoRRCategoria"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasTipoProcesoRRCategoria" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasTipoProcesoRRCategoria"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnPerfilRiesgo" runat="server" Text="Perfil de riesgo" CausesValidation="false" /></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

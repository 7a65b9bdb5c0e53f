<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorAreaAndCategoria.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorAreaAndCategoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorAreaAndCategoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaGral" runat="server" Text="Consolidado de riesgo residual general" Visible="false" />
        <asp:Label ID="lblRutaTP" runat="server" Text="Consolidado de riesgo residual por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /> <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGral" runat="server" Text="Vista general" Visible="false" />
        <asp:Label ID="lblPasoTP" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblConsolidadoPerfilRRAreaCategoria" runat="server" Text="Consolidado de riesgo residual por área y categoría" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvRRGeneralProcesoCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCategoriaRiesgo" EmptyDataText="No hay categorías con riesgo residual monitoreado">
        <Columns>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idCategoriaRiesgo") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:LinkButton ID="lnkRR" runat="server" Text="Gráfica de riesgo residual" CausesValidation="false" />
        <asp:LinkButton ID="lnkTotalAmenazas" runat="server" Text="Gráfica de total de amenazas" CausesValidation="false" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoGralRRAreaCategoria" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoGralRRAreaCategoria"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasGralRRAreaCategoria" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasGralRRAreaCategoria"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoTipoProcesoRRAreaCategoria" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoTipoProcesoRRAreaCategoria"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasTipoProcesoRRAreaCategoria" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasTipoProcesoRRAreaCategoria"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorProceso.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorProceso" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorProceso" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaGral" runat="server" Text="Consolidado de riesgo residual general" Visible="false" /></div>
    <div><asp:Label ID="lblRutaTP" runat="server" Text="Consolidado de riesgo residual por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGral" runat="server" Text="Vista general" Visible="false" /></div>
    <div><asp:Label ID="lblPasoTP" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblConsolidadoRRGeneralProceso" runat="server" Text="Consolidado de riesgo residual por proceso" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblNoProcesos" runat="server" Text="No hay procesos con riesgo residual monitoreado" Visible="false" /></div>
    <div><asp:GridView ID="gvRRGeneralProceso" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudio" EmptyDataText="No hay procesos con riesgo residual monitoreado">
        <Columns>
            <asp:BoundField DataField="nombreEstudio" HeaderText="Proceso" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idEstudio") %>' Text="Ver categorías" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:LinkButton ID="lnkRR" runat="server" Text="Gráfica de riesgo residual" CausesValidation="false" /></div>
    <div><asp:LinkButton ID="lnkTotalAmenazas" runat="server" Text="Gráfica de total de amenazas" CausesValidation="false" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoRiesgoRRProceso" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoRiesgoRRProceso"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasRRProceso" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasRRProceso"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoTipoProcesoRRProceso" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoTipoProcesoRRProceso"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasTipoProcesoRRProceso" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasTipoProcesoRRProceso"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnPerfilRiesgo" runat="server" Text="Perfil de riesgo" CausesValidation="false" /></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

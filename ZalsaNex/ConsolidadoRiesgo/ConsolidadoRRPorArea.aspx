<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorArea.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaGral" runat="server" Text="Consolidado de riesgo residual general" Visible="false" />
        <asp:Label ID="lblRutaTP" runat="server" Text="Consolidado de riesgo residual por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /> <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGral" runat="server" Text="Vista general" Visible="false" />
        <asp:Label ID="lblPasoTP" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblConsolidadoRRGeneralProceso" runat="server" Text="Consolidado de riesgo residual por área" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNoProcesos" runat="server" Text="No hay áreas con riesgo residual monitoreado" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvRRGeneralArea" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idArea">
        <Columns>
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idArea") %>' Text="Ver categorías" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:LinkButton ID="lnkRR" runat="server" Text="Gráfica de riesgo residual" CausesValidation="false" />
        <asp:LinkButton ID="lnkTotalAmenazas" runat="server" Text="Gráfica de total de amenazas" CausesValidation="false" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoGralRRArea" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoGralRRArea"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasGralRRArea" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasGralRRArea"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoTipoProcesoRRArea" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoTipoProcesoRRArea"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaTotalAmenazasTipoProcesoRRArea" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTotalAmenazasTipoProcesoRRArea"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnPerfilRiesgo" runat="server" Text="Perfil de riesgo" CausesValidation="false" />
        <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

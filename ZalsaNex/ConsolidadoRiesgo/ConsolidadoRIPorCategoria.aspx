<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRIPorCategoria.aspx.vb" Inherits="ZalsaNex.ConsolidadoRIPorCategoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRIPorCategoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaGeneral" runat="server" Text="Consolidado de riesgo inherente general" Visible="false" /></div>
    <div><asp:Label ID="lblRutaTipoProceso" runat="server" Text="Consolidado de riesgo inherente por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGeneral" runat="server" Text="Vista general" Visible="false" /></div>
    <div><asp:Label ID="lblPasoTipoProceso" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblConsolidadoRIGeneralProceso" runat="server" Text="Consolidado de riesgo inherente por categoría" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:GridView ID="gvRICategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCategoriaRiesgo" EmptyDataText="No hay datos de riesgo inherente para mostrar">
        <Columns>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="valorRiesgoInherente" HeaderText="Riesgo inherente" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idCategoriaRiesgo") %>' Text="Ver procesos" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:LinkButton ID="lnkRI" runat="server" Text="Gráfica de riesgo inherente" CausesValidation="false" /></div>
    <div><asp:LinkButton ID="lnkTotalAmenazas" runat="server" Text="Gráfica de total de amenazas" CausesValidation="false" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaConsolidadoGeneralRIPorCategorias" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaConsolidadoGeneralRIPorCategorias"></telerik:ReportViewer></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaGeneralRITotalAmenazasCategorias" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaGeneralRITotalAmenazasPorCategorias"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnPerfilRiesgo" runat="server" Text="Perfil de riesgo" CausesValidation="false" /></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

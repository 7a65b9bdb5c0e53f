<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoPerfilDeRiesgoInherentePorCategoria.aspx.vb" Inherits="ZalsaNex.ConsolidadoPerfilDeRiesgoInherentePorCategoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoPerfilDeRiesgoInherentePorCategoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaPerfilRICategoria" runat="server" Text="Perfil de riesgo inherente por categoría general" Visible="false" /></div>
    <div><asp:Label ID="lblRutaPerfilRITPCategoria" runat="server" Text="Perfil de riesgo inherente por categoría por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGeneral" runat="server" Text="Vista general" Visible="false" /></div>
    <div><asp:Label ID="lblPasoTipoProceso" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblPerfilRIcategoria" runat="server" Text="Perfil de riesgo inherente por categoría" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:GridView ID="gvPerfilRiesgoPorCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCategoriaRiesgo" EmptyDataText="No hay datos de riesgo inherente para mostrar">
        <Columns>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:BoundField DataField="totalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Código" />
            <asp:TemplateField HeaderText="MuyAlto">
                <ItemTemplate><asp:Label ID="lblIdEstudioA" runat="server" Text='<%# Eval("idCategoriaRiesgo") %>' Style="display:none" /><asp:LinkButton ID="lnkVerMuyAlto" runat="server" CommandName="VERMUYALTO" CommandArgument='<%# Eval("idNivelMa") %>' CausesValidation="false"><asp:Label ID="lblTotalAmenazasMuyAlto" runat="server" Text='<%# Eval("totalAmenazasMuyAlto") %>' /></asp:LinkButton></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Grave">
                <ItemTemplate><asp:Label ID="lblIdEstudioG" runat="server" Text='<%# Eval("idCategoriaRiesgo") %>' Style="display:none" /><asp:LinkButton ID="lnkVerGrave" runat="server" CommandName="VERGRAVE" CommandArgument='<%# Eval("idNivelGr") %>' Text='<%# Eval("totalAmenazasGrave") %>' CausesValidation="false" /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Alto">
                <ItemTemplate><asp:Label ID="lblIdEstudioB" runat="server" Text='<%# Eval("idCategoriaRiesgo") %>' Style="display:none" /><asp:LinkButton ID="lnkVerAlto" runat="server" CommandName="VERALTO" CommandArgument='<%# Eval("idNivelAl") %>' CausesValidation="false"><asp:Label ID="lblTotalAmenazasAlto" runat="server" Text='<%# Eval("totalAmenazasAlto") %>' /></asp:LinkButton></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Aceptable">
                <ItemTemplate><asp:Label ID="lblIdEstudioC" runat="server" Text='<%# Eval("idCategoriaRiesgo") %>' Style="display:none" /><asp:LinkButton ID="lnkVerAceptable" runat="server" CommandName="VERACEPTABLE" CommandArgument='<%# Eval("idNivelAc") %>' CausesValidation="false"><asp:Label ID="lblTotalAmenazasAceptable" runat="server" Text='<%# Eval("totalAmenazasAceptable") %>' /></asp:LinkButton></ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaPerfilRIPorCategoria" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPerfilRIPorCategoria"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

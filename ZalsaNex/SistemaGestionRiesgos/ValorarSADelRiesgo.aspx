<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ValorarSADelRiesgo.aspx.vb" Inherits="ZalsaNex.ValorarSADelRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cValorarSADelRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPagina" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioOficina" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblRutaArea" runat="server" Visible="false" Text="Estudios de riesgo &gt; Etapa 7 &gt; Protección existente y riesgo residual por área" />
    <asp:Label ID="lblRutaOficina" runat="server" Visible="false" Text="Estudios de riesgo &gt; Etapa 7 &gt; Protección existente y riesgo residual por oficina" />
    <asp:Label ID="lblRutaEscenario" runat="server" Visible="false" Text="Estudios de riesgo &gt; Etapa 7 &gt; Protección existente y riesgo residual por escenario" />
    <asp:Label ID="lblRutaCategoria" runat="server" Visible="false" Text="Estudios de riesgo &gt; Etapa 7 &gt; Protección existente y riesgo residual por categoría de riesgo" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblValorarSAArea" runat="server" Visible="false" Text="Protección existente y riesgo residual por área organizacional" />
        <asp:Label ID="lblValorarSAEscenario" runat="server" Visible="false" Text="Protección existente y riesgo residual por escenario" />
        <asp:Label ID="lblValorarSARiesgo" runat="server" Visible="false" Text="Protección existente y riesgo residual por categoría de riesgo" />
        <asp:Label ID="lblValorarSAOficina" runat="server" Visible="false" Text="Protección existente y riesgo residual por oficina" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionCategoria" runat="server" Visible="false" Text="Categoría de riesgo" />
    <asp:Label ID="lblSeleccionArea" runat="server" Visible="false" Text="Área organizacional" />
    <asp:Label ID="lblSeleccionEscenario" runat="server" Visible="false" Text="Escenario" />
    <asp:Label ID="lblSeleccionOficina" runat="server" Visible="false" Text="Oficina" />
    <asp:DropDownList ID="drpCategorias" runat="server" Visible="false" AutoPostBack="true" />
    <asp:DropDownList ID="drpAreas" runat="server" Visible="false" AutoPostBack="true" />
    <asp:DropDownList ID="drpEscenarios" runat="server" Visible="false" AutoPostBack="true" />
    <asp:DropDownList ID="drpOficinas" runat="server" Visible="false" AutoPostBack="true" />
    <asp:Label ID="lblSinOficina" runat="server" Visible="false" Text="No hay oficinas en el monitoreo actual." /><br />
    <asp:Label ID="lblAmenazas" runat="server" Visible="false" Text="Amenazas evaluadas en el monitoreo" />
    <asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" ShowFooter="true" Visible="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="descripcionRiesgoInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="descripcionRiesgoDespuesControles" HeaderText="Riesgo después de controles" />
            <asp:BoundField DataField="idEstudioAmenaza" Visible="false" />
            <asp:BoundField DataField="descripcion" HeaderText="Escenario" />
            <asp:TemplateField HeaderText="Protección existente">
                <ItemTemplate>
                    <asp:Label ID="lblPE" runat="server" />
                    <asp:Label ID="lblPorcPE" runat="server" Text='<%# Eval("porcentajePE") %>' />
                    <asp:Label ID="lblDescPE" runat="server" Text='<%# Eval("proteccionExistente") %>' />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                </ItemTemplate>
                <FooterTemplate><asp:Label ID="lblPiePE" runat="server" /></FooterTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Riesgo residual">
                <ItemTemplate>
                    <asp:Label ID="lblRR" runat="server" />
                    <asp:Label ID="lblPorcRR" runat="server" Text='<%# Eval("porcentajeRR") %>' />
                    <asp:Label ID="lblDescRR" runat="server" Text='<%# Eval("riesgoResidual") %>' />
                    <asp:Label ID="lblColorRR" runat="server" Text='<%# Eval("colorRR") %>' Style="display:none" />
                </ItemTemplate>
                <FooterTemplate><asp:Label ID="lblPieRR" runat="server" /></FooterTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblPE" runat="server" Visible="false" Text="Protección existente" />
    <asp:Label ID="lblRAC" runat="server" Visible="false" Text="Riesgo antes de controles" />
    <asp:GridView ID="gvSemaforo" runat="server" AutoGenerateColumns="true" ShowFooter="true" CssClass="semaforo" />
    <asp:Button ID="btnVerPromedioPE" runat="server" Text="Ver promedio por oficinas" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnReporteRR" runat="server" Text="Reporte de riesgo residual" CausesValidation="false" />
    <asp:Button ID="btnReporteEvaluacion" runat="server" Text="Reporte de evaluación" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

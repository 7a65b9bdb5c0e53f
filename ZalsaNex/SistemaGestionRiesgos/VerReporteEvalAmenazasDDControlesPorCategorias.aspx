<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerReporteEvalAmenazasDDControlesPorCategorias.aspx.vb" Inherits="ZalsaNex.VerReporteEvalAmenazasDDControlesPorCategorias" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerReportePorCategorias" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioCategoria" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Evaluación de amenazas después de controles &gt; Reporte por categorías" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.8" /></div>
    <div><asp:Label ID="lblReporteGeneral" runat="server" Text="Evaluación de amenazas después de controles por categoría de riesgo" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblSeleccionCategoria" runat="server" Text="Seleccione una categoría de riesgo" /></div>
    <div><asp:DropDownList ID="drpCategorias" runat="server" AutoPostBack="true" /></div>
    <table id="tblReporte" runat="server" visible="false">
        <tr><td>
            <asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:TemplateField HeaderText="Identificador">
                        <ItemTemplate>
                            <%# Eval("idAmenaza") %>
                            <asp:Label ID="lblColorDC" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
                    <asp:BoundField DataField="valorProbabilidadDC" HeaderText="Valor probabilidad" />
                    <asp:BoundField DataField="ProbabilidadDC" HeaderText="Probabilidad" />
                    <asp:BoundField DataField="valorImpactoDC" HeaderText="Valor impacto" />
                    <asp:BoundField DataField="impactoDC" HeaderText="Impacto" />
                    <asp:BoundField DataField="descripcionRiesgoDespuesControles" HeaderText="Riesgo después de controles" />
                </Columns>
            </asp:GridView>
        </td></tr>
        <tr><td>
            <div><asp:Label ID="lblImpacto" runat="server" Text="Impacto" /></div>
            <div><asp:Label ID="lblProbabilidad" runat="server" Text="Probabilidad" /></div>
            <asp:GridView ID="gvSemaforo" runat="server" AutoGenerateColumns="true" ShowFooter="true" CssClass="grilla" />
        </td></tr>
    </table>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="OpinionDise_ador.aspx.vb" Inherits="ZalsaNex.OpinionDiseñador" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cOpinionDisenador" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Opinión del diseñador" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.5" /></div>
    <div><asp:Label ID="lblOpinionDisenador" runat="server" Text="Opinión del diseñador" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblSeleccionUnEscenario" runat="server" Text="Seleccione un escenario" /></div>
    <div><asp:DropDownList ID="drpEscenarios" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblOpinionDiseñador" runat="server" Visible="false" /></div>
    <div><asp:TextBox ID="txtOpinionDiseñador" runat="server" TextMode="MultiLine" Rows="5" MaxLength="1000" Visible="false" /></div>
    <div><asp:CustomValidator ID="cvOpinionDiseñador" runat="server" ControlToValidate="txtOpinionDiseñador" Display="Dynamic" EnableClientScript="false" /></div>
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
        <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
        <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
        <asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Label ID="lblSeleccionAmenaza" runat="server" Visible="false" Text="Pulse Ver en una amenaza para ver sus categorías y controles." /></div>
    <div><asp:Label ID="lblNoAmenazas" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblAmenazas" runat="server" Visible="false" Text="Amenazas del escenario" /></div>
    <div><asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" Text="Ver" CausesValidation="false" OnClick="lnkVer_click" />
                    <asp:Label ID="lblIdEstudioAmenazaEscenario" runat="server" Text='<%# Eval("idEstudioAmenazaEscenario") %>' Style="display:none" />
                    <asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' Style="display:none" />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("criterio1") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="eficiencia" HeaderText="Eficiencia" />
            <asp:TemplateField HeaderText="Cumple la mezcla de controles">
                <ItemTemplate><asp:Label ID="lblCumpleMezcla" runat="server" /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
        </Columns>
    </asp:GridView></div>
    <table id="tblCategoriasControles" runat="server">
        <tr><td>
            <div><asp:Label ID="lblCategorias" runat="server" Visible="false" /></div>
            <div><asp:GridView ID="gvListaCategorias" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Identificador" />
                    <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
                </Columns>
            </asp:GridView></div>
        </td><td>
            <div><asp:Label ID="lblNoControles" runat="server" Visible="false" CssClass="mensaje" /></div>
            <div><asp:Label ID="lblControles" runat="server" Visible="false" /></div>
            <div><asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:BoundField DataField="idControl" HeaderText="Identificador" />
                    <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
                    <asp:BoundField DataField="nombreClase" HeaderText="Clase" />
                    <asp:BoundField DataField="nombreTipo" HeaderText="Tipo" />
                </Columns>
            </asp:GridView></div>
        </td></tr>
    </table>
</asp:Content>

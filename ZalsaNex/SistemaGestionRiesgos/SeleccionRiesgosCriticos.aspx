<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionRiesgosCriticos.aspx.vb" Inherits="ZalsaNex.SeleccionRiesgosCriticos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionRiesgosCriticos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCat" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Categorías de riesgo críticas" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblRiesgosCriticos" runat="server" Text="Seleccione las categorías de riesgo críticas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:GridView ID="gvListaCategoriaCricica" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:BoundField DataField="textoImpactoCategoria" HeaderText="Impacto" />
            <asp:BoundField DataField="posicionCategoria" HeaderText="Posición" />
            <asp:TemplateField HeaderText="Crítica">
                <ItemTemplate>
                    <asp:CheckBox ID="chkCategoriaCritica" runat="server" Checked='<%# Eval("seleccionCategoria").Equals(True) %>' />
                    <asp:Label ID="lblSeleccionCategoria" runat="server" Text='<%# Eval("seleccionCategoria") %>' Style="display:none" />
                    <asp:Label ID="lblPosicionCategoria" runat="server" Text='<%# Eval("posicionCategoria") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioCategoria" runat="server" Text='<%# Eval("idEstudioCategoria") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionRiesgosAplicables.aspx.vb" Inherits="ZalsaNex.SeleccionRiesgosAplicables" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionRiesgosAplicables" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCateg" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Categorías de riesgo aplicables" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblRiesgosAplicables" runat="server" Text="Seleccione las categorías de riesgo aplicables al estudio" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:GridView ID="gvListaCategoria" runat="server" AutoGenerateColumns="false" DataKeyNames="idCategoriaRiesgo" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Código" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkCategoria" runat="server" />
                    <asp:Label ID="lblIdEstudioCategoria" runat="server" Text='<%# Eval("idEstudioCategoria") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnCategoriasRiesgo" runat="server" CausesValidation="false" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

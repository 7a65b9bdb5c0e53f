<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarCategoriasPropiasParaBCP.aspx.vb" Inherits="ZalsaNex.SeleccionarCategoriasPropiasParaBCP" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarCategoriasPropiasParaBCP" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTituloPaso" runat="server" Text="Titulo Paso" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvListaCategorias" runat="server" AutoGenerateColumns="false" CssClass="grilla">
            <Columns>
                <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkCategoria" runat="server" /><asp:Label ID="lblIdCategoriaRiesgo" runat="server" Text='<%# Eval("idCategoriaRiesgo") %>' Style="display:none" /><asp:Label ID="lblIdCategoriaBcp" runat="server" Text='<%# Eval("idCategoriaBcp") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
                <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Id" />
                <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría" />
            </Columns>
        </asp:GridView>
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" />
</asp:Content>

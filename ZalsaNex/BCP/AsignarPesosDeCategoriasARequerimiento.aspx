<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AsignarPesosDeCategoriasARequerimiento.aspx.vb" Inherits="ZalsaNex.AsignarPesosDeCategoriasARequerimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAsignarPesosDeCategoriasARequerimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdRequerimientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRequerimientoNuevo" runat="server" Text="Requerimiento Nuevo" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatos" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvCategorias" runat="server" AutoGenerateColumns="false" CssClass="grilla">
            <Columns>
                <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría" />
                <asp:TemplateField HeaderText="Peso (%)"><ItemTemplate><asp:Label ID="lblIdCategoriaBcp" runat="server" Text='<%# Eval("idCategoriaBcp") %>' Style="display:none" /><asp:Label ID="lblIdCategoriaRiesgo" runat="server" Text='<%# Eval("idCategoriaRiesgo") %>' Style="display:none" /><asp:TextBox ID="txtValor" runat="server" Columns="5" /></ItemTemplate></asp:TemplateField>
            </Columns>
        </asp:GridView>
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionModeloRiesgo.aspx.vb" Inherits="ZalsaNex.SeleccionModeloRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionModeloRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdModRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblRelacionAmenazaEvento" runat="server" Text="Relacion Amenaza Evento" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvListaModelos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
            <Columns>
                <asp:TemplateField HeaderText="Usar en BCP"><ItemTemplate><input type="radio" name="rbtSeleccionModelo" value='<%# Eval("idModRiesgo") %>' <%# Eval("seleccionado") %> /></ItemTemplate></asp:TemplateField>
                <asp:BoundField DataField="idModRiesgo" HeaderText="Id" />
                <asp:BoundField DataField="nombreModalidad" HeaderText="Modelo de riesgo" />
                <asp:BoundField DataField="descripcionModalidad" HeaderText="Descripción" />
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVer" runat="server" CommandName="Ver" CommandArgument='<%# Eval("idModRiesgo") %>' Text="Ver categorías" /></ItemTemplate></asp:TemplateField>
            </Columns>
        </asp:GridView>
    <asp:Label ID="lblDatosModelo" runat="server" Visible="false" />
    <asp:Label ID="lblNoCategoria" runat="server" />
    <asp:GridView ID="gvListaCategorias" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:BoundField DataField="codigo" HeaderText="Código" />
                <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría" />
                <asp:BoundField DataField="detalleCategoria" HeaderText="Detalle" />
            </Columns>
        </asp:GridView>
    <asp:Button ID="btnMantCategorias" runat="server" Text="Mant Categorias" />
    <asp:Button ID="btnSelCategorias" runat="server" Text="Sel Categorias" />
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarSubcategoriasRiesgo.aspx.vb" Inherits="ZalsaNex.ListarSubcategoriasRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarSubcategoriasRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Categorías &gt; Subcategorías" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Subcategorías de riesgo" /><br />
    <asp:Label ID="lblListadoCategoria" runat="server" Text="Listado de subcategorías" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblCategoria" runat="server" Text="" /><br />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="El código no es válido." /><br />
    <asp:Label ID="lblNoSubCategoria" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaSubCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:BoundField DataField="descripcionSubcategoria" HeaderText="Subcategoría" />
            <asp:BoundField DataField="detalleSubcategoria" HeaderText="Descripción" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idSubcategoriaRiesgo") %>' Text="Editar" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idSubcategoriaRiesgo") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="nombre" Text="Nombre" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Texto a buscar" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" ErrorMessage="Escriba el texto a buscar." Display="Dynamic" />
    <asp:Label ID="lblBusqueda" runat="server" Text="*" /><br />
    <asp:Button ID="btnAgregarSubcategoria" runat="server" CausesValidation="false" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>

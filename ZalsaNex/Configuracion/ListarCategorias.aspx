<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarCategorias.aspx.vb" Inherits="ZalsaNex.ListarCategorias" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarCategorias" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblListadoCategoria" runat="server" Text="Categorías de riesgo" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblNoCategoria" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCategoriaRiesgo" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:BoundField DataField="detalleCategoria" HeaderText="Detalle" />
            <asp:BoundField DataField="nombreModalidad" HeaderText="Modalidad" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idCategoriaRiesgo") %>' Text="Editar" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idCategoriaRiesgo") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Está seguro de eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVerRelacion" runat="server" CommandName="VER RELACION" CommandArgument='<%# Eval("idCategoriaRiesgo") %>' Text="Amenazas" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal" ValidationGroup="Buscar"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda" Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio de búsqueda" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnReporteRelacion" runat="server" Text="Reporte de relaciones" CausesValidation="false" />
    <asp:Button ID="btnAgregarCategoria" runat="server" Text="Agregar categoría" CausesValidation="false" />
    <asp:Button ID="btnCargarDatos" runat="server" Text="Cargar datos" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarAmenazas.aspx.vb" Inherits="ZalsaNex.ListarAmenazas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarAmenazas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoriaRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblListaAmenazas" runat="server" Text="Amenazas" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblNoAmenaza" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idAmenaza" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="detalleAmenaza" HeaderText="Detalle" />
            <asp:TemplateField HeaderText="Evento operativo"><ItemTemplate><asp:Label ID="lblSi" runat="server" Visible="false" Text='<%# Eval("eventoOperativo") %>' /><asp:Label ID="lblEventoOperativo" runat="server" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idAmenaza") %>' Text="Editar" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idAmenaza") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Está seguro de eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVerRelacion" runat="server" CommandName="VER RELACION" CommandArgument='<%# Eval("idAmenaza") %>' Text="Controles" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal" ValidationGroup="Buscar"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda" Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio de búsqueda" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" ErrorMessage="Escriba el texto a buscar" Display="Dynamic" />
    <asp:Label ID="lblBusqueda" runat="server" Text="Texto a buscar" /><br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnReporteRelacion" runat="server" Text="Reporte de relaciones" CausesValidation="false" />
    <asp:Button ID="btnAgregarAmenaza" runat="server" Text="Agregar amenaza" CausesValidation="false" />
    <asp:Button ID="btnCargarDatos" runat="server" Text="Cargar datos" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

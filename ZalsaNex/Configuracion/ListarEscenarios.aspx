<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarEscenarios.aspx.vb" Inherits="ZalsaNex.ListarEscenarios" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarEscenarios" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblRuta1" runat="server" Text="Configuración / Elementos SGR / Escenarios de aplicación" Visible="false" />
    <asp:Label ID="lblRuta2" runat="server" Text="Configuración / Elementos SGR / Escenarios de TI" Visible="false" />
    <asp:Label ID="lblRuta3" runat="server" Text="Configuración / Elementos SGR / Escenarios de IT" Visible="false" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblListadoEscenariosAplicacion" runat="server" Text="Escenarios de aplicación" Visible="false" />
    <asp:Label ID="lblListadoEscenariosTI" runat="server" Text="Escenarios de TI" Visible="false" />
    <asp:Label ID="lblListadoEscenariosIT" runat="server" Text="Escenarios de IT" Visible="false" />
    <asp:Label ID="lblListadoEscenarios" runat="server" Text="Escenarios" Visible="false" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblNoEscenario" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaEscenario" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEscenario" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:BoundField DataField="detalleEscenario" HeaderText="Detalle" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idEscenario") %>' Text="Editar" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idEscenario") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Está seguro de eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVerRelacion" runat="server" CommandName="VER RELACION" CommandArgument='<%# Eval("idEscenario") %>' Text="Objetivos de control" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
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
    <asp:Button ID="btnAgregarEscenario" runat="server" Text="Agregar escenario" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

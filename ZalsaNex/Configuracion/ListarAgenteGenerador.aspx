<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarAgenteGenerador.aspx.vb" Inherits="ZalsaNex.ListarAgenteGenerador" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarAgenteGenerador" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAgente" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" Style="display:none" Text="¿Desea eliminar el agente generador?" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Agentes generadores" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblListadoAgenteGenerador" runat="server" Text="Agentes generadores de amenazas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblNoAgente" runat="server" Visible="false" />
    <asp:GridView ID="gvListaAgentes" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idAgente" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAgente" HeaderText="Código" />
            <asp:BoundField DataField="nombreAgente" HeaderText="Agente" />
            <asp:BoundField DataField="descripcionAgente" HeaderText="Descripción" />
            <asp:TemplateField HeaderText="Tipo">
                <ItemTemplate>
                    <asp:Label ID="lblInterno" runat="server" Text='<%# Eval("interno") %>' Visible="false" />
                    <asp:Label ID="lblTipoAgente" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idAgente") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idAgente") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el agente generador?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por:" />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal">
        <asp:ListItem Value="codigo" Text="Código" />
        <asp:ListItem Value="descripcion" Text="Nombre" />
    </asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" Text="Seleccione un criterio de búsqueda." />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio:" />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnAgregarAgente" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarEstudios.aspx.vb" Inherits="ZalsaNex.ListarEstudios" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarEstudios" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" Visible="false" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Estudios de riesgo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblListadoEstudios" runat="server" Text="Estudios de riesgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" CssClass="error" />
    <asp:Label ID="lblNoEstudio" runat="server" Visible="false" />
    <asp:GridView ID="gvListaEstudios" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idEstudio" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idEstudio" HeaderText="Código" />
            <asp:BoundField DataField="nombreEstudio" HeaderText="Estudio" />
            <asp:BoundField DataField="nombre" HeaderText="Tipo de estudio" />
            <asp:BoundField DataField="fechaCreacion" HeaderText="Fecha de creación" DataFormatString="{0:yyyy-MM-dd}" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkAbrir" runat="server" CommandName="ABRIRESTUDIO" CommandArgument='<%# Eval("idEstudio") %>' Text="Abrir" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idEstudio") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idEstudio") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el estudio?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar estudio" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal">
        <asp:ListItem Value="codigo" Text="Por código" />
        <asp:ListItem Value="descripcion" Text="Por nombre" />
    </asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda" Display="Dynamic" CssClass="error" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio" />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnAgregarEstudio" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarProcesos.aspx.vb" Inherits="ZalsaNex.ListarProcesos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarProcesos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblMensajeBorrado" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblListaProcesos" runat="server" Text="Procesos" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNoProceso" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaProcesos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idProcesoEmpresa">
        <Columns>
            <asp:BoundField DataField="idProcesoEmpresa" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionProceso" HeaderText="Proceso" />
            <asp:BoundField DataField="detalleProceso" HeaderText="Detalle" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idProcesoEmpresa") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idProcesoEmpresa") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" /></div>
    <div><asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Identificador" /><asp:ListItem Value="descripcion" Text="Nombre" /></asp:RadioButtonList></div>
    <div><asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio" /></div>
    <div><asp:TextBox ID="txtCriterio" runat="server" /></div>
    <div><asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" /></div>
    <div><asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblBusqueda" runat="server" Text="" /></div>
    <div><asp:Button ID="btnAgregar" runat="server" Text="Agregar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

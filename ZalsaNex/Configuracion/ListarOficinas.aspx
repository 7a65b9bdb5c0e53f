<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarOficinas.aspx.vb" Inherits="ZalsaNex.ListarOficinas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarOficinas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblConfiguracionFuncionarios" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblMensajeBorrado" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblListadoOficinas" runat="server" Text="Oficinas" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="Area" /></div>
    <div><asp:Label ID="lblNombreArea" runat="server" Text="" /></div>
    <div><asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNoOficina" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaOficina" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idOficina">
        <Columns>
            <asp:BoundField DataField="idOficina" HeaderText="Identificador" />
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
            <asp:BoundField DataField="descripcionOficina" HeaderText="Descripción" />
            <asp:BoundField DataField="nombreZona" HeaderText="Zona" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idOficina") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idOficina") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" /></div>
    <div><asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Identificador" /><asp:ListItem Value="nombre" Text="Nombre" /></asp:RadioButtonList></div>
    <div><asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio" /></div>
    <div><asp:TextBox ID="txtCriterio" runat="server" /></div>
    <div><asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" /></div>
    <div><asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblBusqueda" runat="server" Text="" /></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAgregarOficina" runat="server" Text="Agregar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCargarDatos" runat="server" Text="Cargar datos" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

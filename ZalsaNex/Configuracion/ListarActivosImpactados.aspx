<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarActivosImpactados.aspx.vb" Inherits="ZalsaNex.ListarActivosImpactados" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarActivosImpactados" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" Style="display:none" Text="¿Desea eliminar el activo?" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Activos impactados" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblListadoActivos" runat="server" Text="Activos impactados" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblNoActivo" runat="server" Visible="false" />
    <asp:GridView ID="gvListaActivo" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idActivo" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idActivo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionActivo" HeaderText="Descripción" />
            <asp:BoundField DataField="valorActivo" HeaderText="Valor" DataFormatString="{0:N2}" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idActivo") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idActivo") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el activo?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por:" />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal">
        <asp:ListItem Value="codigo" Text="Código" />
        <asp:ListItem Value="nombre" Text="Descripción" />
    </asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda." Text="Seleccione un criterio de búsqueda." />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio:" />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnAgregarActivo" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnCargarDatos" runat="server" Text="Cargar datos" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarTipoImpacto.aspx.vb" Inherits="ZalsaNex.SeleccionarTipoImpacto" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarTipoImpacto" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoImpacto" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Tipos de impacto y rangos de pérdida" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblListadoEstudios" runat="server" Text="Tipos de impacto" /></h2>
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblNoImpacto" runat="server" Visible="false" />
    <asp:Label ID="lblImpactoNoConfigurado" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaImpactos" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idTipoImpacto" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Usar">
                <ItemTemplate><asp:CheckBox ID="ckImpacto" runat="server" /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idTipoImpacto" HeaderText="Código" />
            <asp:BoundField DataField="descripcion" HeaderText="Tipo de impacto" />
            <asp:BoundField DataField="detalleDescripcion" HeaderText="Detalle" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkConfigurar" runat="server" CommandName="CONFIGURAR" CommandArgument='<%# Eval("idTipoImpacto") %>' Text="Rangos de pérdida" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por:" />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal">
        <asp:ListItem Value="codigo" Text="Código" />
        <asp:ListItem Value="nombre" Text="Nombre" />
    </asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" Text="Seleccione un criterio de búsqueda." />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio:" />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <br />
    <asp:Button ID="btnGuarda" runat="server" Text="Guardar selección" CausesValidation="false" />
    <asp:Button ID="btnAgregarImpacto" runat="server" Text="Tipos de impacto" CausesValidation="false" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

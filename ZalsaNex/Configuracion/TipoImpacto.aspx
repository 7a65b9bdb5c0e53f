<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="TipoImpacto.aspx.vb" Inherits="ZalsaNex.TipoImpacto" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cTipoImpacto" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdentificador" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Tipos de impacto" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:MultiView ID="mvTipoImpacto" runat="server" ActiveViewIndex="0">
        <asp:View ID="vwConsulta" runat="server">
            <h2><asp:Label ID="lblTipoImpacto" runat="server" Text="Tipos de impacto" /></h2>
            <asp:Label ID="lblMensaje" runat="server" Style="display:none" />
            <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
            <asp:Label ID="lblImpacto" runat="server" Visible="false" />
            <asp:GridView ID="gvListaTipoImpacto" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idTipoImpacto" CssClass="grilla">
                <Columns>
                    <asp:BoundField DataField="idTipoImpacto" HeaderText="Código" />
                    <asp:BoundField DataField="descripcion" HeaderText="Tipo de impacto" />
                    <asp:BoundField DataField="detalleDescripcion" HeaderText="Detalle" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idTipoImpacto") %>' Text="Editar" CausesValidation="false" />
                            <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idTipoImpacto") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el tipo de impacto?');" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <br />
            <asp:Button ID="btnAgregarImpacto" runat="server" Text="Agregar" CausesValidation="false" />
            <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
        </asp:View>
        <asp:View ID="vwEdicion" runat="server">
            <h2><asp:Label ID="lblDeficionTipoImpacto" runat="server" Text="Tipo de impacto" /></h2>
            <uc:UCErroresLogicaNegocio ID="UCErroresLogicaNegocio1" runat="server" />
            <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
            <asp:TextBox ID="txtId" runat="server" Style="display:none" />
            <table>
                <tr><td><asp:Label ID="lblDescripcion" runat="server" Text="Descripción" /></td>
                    <td><asp:TextBox ID="txtDescripcion" runat="server" MaxLength="100" />
                        <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtDescripcion" ValidationGroup="TipoImpacto" Display="Dynamic" Text="La descripción es obligatoria." />
                        <asp:Label ID="lblNombreObligatorio" runat="server" Text="(obligatorio)" /></td></tr>
                <tr><td><asp:Label ID="lblDetalle" runat="server" Text="Detalle" /></td>
                    <td><asp:TextBox ID="txtDetalle" runat="server" MaxLength="500" TextMode="MultiLine" /></td></tr>
            </table>
            <asp:Button ID="btnAgregarTipoImpacto" runat="server" Text="Guardar" ValidationGroup="TipoImpacto" />
            <asp:Button ID="btnAdicionarOtroImpacto" runat="server" Text="Adicionar otro" CausesValidation="false" Visible="false" />
            <asp:Button ID="btnRegresar" runat="server" Text="Regresar" CausesValidation="false" />
        </asp:View>
    </asp:MultiView>
</asp:Content>

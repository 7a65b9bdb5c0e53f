<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarFactorImpactado.aspx.vb" Inherits="ZalsaNex.ListarFactorImpactado" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarFactorImpactado" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdFactorI" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Factores impactados" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblListadoFactores" runat="server" Text="Factores impactados" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lbFactorI" runat="server" Visible="false" />
    <asp:GridView ID="gvListaFactorI" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idFactorI" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idFactorI" HeaderText="Código" />
            <asp:BoundField DataField="nombreFactorI" HeaderText="Factor impactado" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idFactorI") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idFactorI") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el factor impactado?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnAceptar" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

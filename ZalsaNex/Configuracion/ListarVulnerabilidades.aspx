<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarVulnerabilidades.aspx.vb" Inherits="ZalsaNex.ListarVulnerabilidades" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarVulnerabilidades" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    Configuración &gt; Elementos SGR &gt; Vulnerabilidades<br />
    Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" />
    <h2>Vulnerabilidades</h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoVulnerabilidad" runat="server" Visible="false" />
    <asp:GridView ID="gvListaVulnerabilidades" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idVulnerabilidad" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idVulnerabilidad" HeaderText="Código" />
            <asp:BoundField DataField="descripcionVulnerabilidad" HeaderText="Descripción" />
            <asp:BoundField DataField="detalleVulnerabilidad" HeaderText="Detalle" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idVulnerabilidad") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idVulnerabilidad") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar la vulnerabilidad?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnAgregarVulnerabilidad" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

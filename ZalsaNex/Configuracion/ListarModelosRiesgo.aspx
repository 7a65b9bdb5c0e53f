<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarModelosRiesgo.aspx.vb" Inherits="ZalsaNex.ListarModelosRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarModelosRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoria" runat="server" Style="display:none" />
    Configuración &gt; Elementos SGR &gt; Modelos de riesgo<br />
    Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" />
    <h2>Modelos de riesgo</h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoModelo" runat="server" Visible="false" />
    <asp:GridView ID="gvListaModelos" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idModRiesgo" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="nombreModalidad" HeaderText="Nombre" />
            <asp:BoundField DataField="descripcionModalidad" HeaderText="Descripción" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idModRiesgo") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idModRiesgo") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el modelo de riesgo?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnAgregarModelo" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

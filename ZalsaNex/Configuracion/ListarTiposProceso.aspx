<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarTiposProceso.aspx.vb" Inherits="ZalsaNex.ListarTiposProceso" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarTiposProceso" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblListadoZonas" runat="server" Text="Tipos de proceso" /></div>
    <div><asp:Label ID="lblMensaje" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:GridView ID="gvListaTiposProceso" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idTipoMacro">
        <Columns>
            <asp:BoundField DataField="idTipoMacro" HeaderText="Identificador" />
            <asp:BoundField DataField="nombreTipo" HeaderText="Tipo de proceso" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idTipoMacro") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idTipoMacro") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnAgregarTipo" runat="server" Text="Agregar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

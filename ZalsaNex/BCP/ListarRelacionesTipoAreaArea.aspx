<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarRelacionesTipoAreaArea.aspx.vb" Inherits="ZalsaNex.ListarRelacionesTipoAreaArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarRelacionesTipoAreaArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdTipoArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosTipoArea" runat="server" />
    <asp:Label ID="lblNoRelacion" runat="server" />
    <asp:GridView ID="gvListaRelTipoAreaArea" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:BoundField DataField="idArea" HeaderText="Id" />
                <asp:BoundField DataField="nombreArea" HeaderText="Área" />
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idArea") %>' Text="Eliminar relación" OnClientClick="return confirm('¿Desea eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
            </Columns>
        </asp:GridView>
    <asp:Button ID="btnEstablecerRelacion" runat="server" Text="Establecer Relacion" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>

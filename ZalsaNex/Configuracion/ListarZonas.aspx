<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarZonas.aspx.vb" Inherits="ZalsaNex.ListarZonas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarZonas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblMensajeBorrado" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblListadoZonas" runat="server" Text="Zonas geográficas" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblZona" runat="server" Text="" Visible="false" /></div>
    <div><asp:GridView ID="gvListaZona" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idZona">
        <Columns>
            <asp:BoundField DataField="idZona" HeaderText="Identificador" />
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="nombreZona" HeaderText="Zona" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idZona") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idZona") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnAgregarZona" runat="server" Text="Agregar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

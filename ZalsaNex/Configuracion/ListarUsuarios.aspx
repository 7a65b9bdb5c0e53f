<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarUsuarios.aspx.vb" Inherits="ZalsaNex.ListarUsuarios" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarUsuarios" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="Label1" runat="server" Text="" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table id="tblEmpresa" runat="server">
        <tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td>
            <td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr>
    </table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblListadoUsuarios" runat="server" Text="Usuarios" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Button ID="btnConfigurarSesionesEmpresa" runat="server" Text="Configurar sesiones por empresa" />
    <asp:Label ID="lblNoUsuario" runat="server" Visible="false" />
    <asp:GridView ID="gvListaUsuario" runat="server" AutoGenerateColumns="false" DataKeyNames="idUsuario" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="login" HeaderText="Usuario" />
            <asp:BoundField DataField="nombreUsuario" HeaderText="Nombre" />
            <asp:BoundField DataField="apellidoUsuario" HeaderText="Apellido" />
            <asp:BoundField DataField="cedula" HeaderText="Cédula" />
            <asp:BoundField DataField="email" HeaderText="Correo electrónico" />
            <asp:CheckBoxField DataField="activo" HeaderText="Activo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idUsuario") %>' Text="Editar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idUsuario") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el usuario?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregarUsuario" runat="server" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>

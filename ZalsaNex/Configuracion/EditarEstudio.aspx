<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarEstudio.aspx.vb" Inherits="ZalsaNex.EditarEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Estudios de riesgo &gt; Editar estudio" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarEstudio" runat="server" Text="Estudio de riesgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="NoModifica" runat="server" Text="El estudio ya tiene caracterización: su tipo y proceso no se pueden cambiar." />
    <table>
        <tr>
            <td><asp:Label ID="lblTipoEstudio" runat="server" Text="Tipo de estudio" /></td>
            <td>
                <asp:RadioButtonList ID="rbtnTipoEstudio" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem Value="1" Text="Aplicación" />
                    <asp:ListItem Value="2" Text="Tecnología de información" />
                    <asp:ListItem Value="3" Text="Infraestructura tecnológica" />
                    <asp:ListItem Value="4" Text="Proceso" />
                </asp:RadioButtonList>
                <asp:RequiredFieldValidator ID="rfvTipoEstudio" runat="server" ControlToValidate="rbtnTipoEstudio" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
                <asp:Label ID="lblSeleccionTipoEstudio" runat="server" Text="Seleccione el tipo de estudio" Visible="false" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblEstudio" runat="server" Text="Nombre del estudio" /></td>
            <td>
                <asp:TextBox ID="txtEstudio" runat="server" MaxLength="200" />
                <asp:RequiredFieldValidator ID="rfvNombre" runat="server" ControlToValidate="txtEstudio" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
                <asp:Label ID="lblNombreObligatorio" runat="server" Text="*" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblTipoProceso" runat="server" Text="Proceso" /></td>
            <td>
                <asp:DropDownList ID="drpTipoProceso" runat="server" />
                <asp:Button ID="btnMantenimientoProceso" runat="server" Text="Procesos" CausesValidation="false" />
                <asp:RequiredFieldValidator ID="rfvTipoProceso" runat="server" ControlToValidate="drpTipoProceso" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
            </td>
        </tr>
    </table>
    <asp:Label ID="lblFaltaUsuario" runat="server" Style="display:none" CssClass="error" Text="Seleccione al menos un usuario del estudio" />
    <asp:GridView ID="gvUsuario" runat="server" AutoGenerateColumns="false" DataKeyNames="idUsuario" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate><asp:CheckBox ID="chkUsuario" runat="server" /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idUsuario" HeaderText="Código" />
            <asp:BoundField DataField="nombreCompletoUsuario" HeaderText="Usuario" />
            <asp:BoundField DataField="nombrePerfil" HeaderText="Perfil" />
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtro" runat="server" Text="Adicionar otro" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarFuncionario.aspx.vb" Inherits="ZalsaNex.EditarFuncionario" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarFuncionario" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdFuncionario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdCargo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdCorreo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblConfiguracionFuncionarios" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreE" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblEditarFuncionario" runat="server" Text="Editar funcionario" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblFuncionario" runat="server" Text="Funcionario" /></div>
    <div><asp:TextBox ID="txtFuncionario" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvNombreFuncionario" runat="server" ControlToValidate="txtFuncionario" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblValidacionFuncionario" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblDepenedencia" runat="server" Text="Dependencia" /></div>
    <div><asp:DropDownList ID="drpDepenedencia" runat="server" AutoPostBack="true" CausesValidation="false" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDependencia" runat="server" ControlToValidate="drpDepenedencia" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblCargo" runat="server" Text="Cargo" /></div>
    <div><asp:DropDownList ID="drpCargo" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvCargo" runat="server" ControlToValidate="drpCargo" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblCorreo" runat="server" Text="Correo" /></div>
    <div><asp:TextBox ID="txtCorreo" runat="server" /></div>
    <div><asp:Button ID="btnCorreo" runat="server" Text="Agregar correo" Visible="false" CausesValidation="false" /></div>
    <div><asp:RegularExpressionValidator ID="rfvCorreo" runat="server" ControlToValidate="txtCorreo" ErrorMessage="Valor no válido" Text="Valor no válido" Display="Dynamic" ValidationExpression="\w+([-+.&apos;]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" /></div>
    <div><asp:Label ID="lblMensajeBorrado" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaCorreos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idCorreo">
        <Columns>
            <asp:BoundField DataField="direccionCorreo" HeaderText="Correo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idCorreo") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idCorreo") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblMensCorreo" runat="server" Text="" /></div>
    <div><asp:Label ID="lblCodigo" runat="server" Text="Código" /></div>
    <div><asp:TextBox ID="txtCodigo" runat="server" /></div>
    <div><asp:Button ID="btnAceptar" runat="server" Text="Aceptar" /></div>
    <div><asp:Button ID="btnModificar" runat="server" Text="Modificar" Visible="false" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarCorreo.aspx.vb" Inherits="ZalsaNex.EditarCorreo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarCorreo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdFuncionario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdCorreo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblConfiguracionFuncionarios" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblEditarCorreo" runat="server" Text="Editar correo" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNombreFuncionario" runat="server" Text="Funcionario:" /></div>
    <div><asp:Label ID="lblNombreFunc" runat="server" Text="" /></div>
    <div><asp:Label ID="lblFuncionario" runat="server" Text="Correo" /></div>
    <div><asp:TextBox ID="txtCorreo" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvCorreoObligatorio" runat="server" ControlToValidate="txtCorreo" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblValidacionCorreo" runat="server" Text="*" /></div>
    <div><asp:RegularExpressionValidator ID="rfvCorreo" runat="server" ControlToValidate="txtCorreo" ErrorMessage="Valor no válido" Text="Valor no válido" Display="Dynamic" ValidationExpression="\w+([-+.&apos;]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" /></div>
    <div><asp:Button ID="btnAceptar" runat="server" Text="Aceptar" /></div>
    <div><asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

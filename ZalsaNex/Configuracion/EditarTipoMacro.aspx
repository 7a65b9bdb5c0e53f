<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarTipoMacro.aspx.vb" Inherits="ZalsaNex.EditarTipoMacro" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarTipoMacro" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblAdicionTipoMacro" runat="server" Text="Tipo de proceso" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNombreTipoMacro" runat="server" Text="Nombre tipo macro" /></div>
    <div><asp:TextBox ID="txtNombreTipo" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvNombreTipoMacro" runat="server" ControlToValidate="txtNombreTipo" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /></div>
    <div><asp:Button ID="btnAgregarTipo" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnAdicionarOtroTipo" runat="server" Visible="false" Text="Agregar otro" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" CausesValidation="false" /></div>
</asp:Content>

<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarTipoPerdida.aspx.vb" Inherits="ZalsaNex.EditarTipoPerdida" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarTipoPerdida" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoPerdida" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Tipos de pérdida" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreE" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Tipo de pérdida" /><br />
    <asp:Label ID="lblEditarTipoPerdida" runat="server" Text="Datos del tipo de pérdida" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblTipoPerdida" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtTipoPerdida" runat="server" />
    <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtTipoPerdida" ErrorMessage="Escriba la descripción del tipo de pérdida." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatoria" runat="server" Text="(*) Campos obligatorios" /><br />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" CausesValidation="false" Text="Modificar" />
    <asp:Button ID="btnAdicionarOtroTipoPerdida" runat="server" CausesValidation="false" Text="Adicionar otro" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>

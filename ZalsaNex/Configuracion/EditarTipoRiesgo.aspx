<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarTipoRiesgo.aspx.vb" Inherits="ZalsaNex.EditarTipoRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarTipoRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Tipos de riesgo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblMantenimientoTipoRiesgo" runat="server" Text="Tipo de riesgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblDescripcionTipo" runat="server" Text="Descripción" />
    <asp:TextBox ID="txtDescripcionTipo" runat="server" MaxLength="200" />
    <asp:RequiredFieldValidator ID="rfvDescripcionTipo" runat="server" ControlToValidate="txtDescripcionTipo" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" />
    <asp:CustomValidator ID="cvDescripcionTipo" runat="server" ControlToValidate="txtDescripcionTipo" Display="Dynamic" CssClass="error" />
    <br />
    <asp:Button ID="btnAgregarTipo" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtroTipo" runat="server" Text="Adicionar otro" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

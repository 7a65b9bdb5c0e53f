<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarCategoria.aspx.vb" Inherits="ZalsaNex.EditarCategoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarCategoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdModRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblProvision" runat="server" Style="display:none" />
    <asp:Label ID="lblSaldoProvision" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblMantenimientoCategoria" runat="server" Text="Mantenimiento de categorías de riesgo" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblDescripcionCategoria" runat="server" Text="Categoría de riesgo" /><br />
    <asp:TextBox ID="txtDescripcionCategoria" runat="server" MaxLength="200" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDescripcionCategoria" runat="server" ControlToValidate="txtDescripcionCategoria" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleCategoria" runat="server" Text="Detalle de la categoría" /><br />
    <asp:TextBox ID="txtDetalleCategoria" runat="server" TextMode="MultiLine" MaxLength="2000" Rows="4" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDetalleCategoria" runat="server" ControlToValidate="txtDetalleCategoria" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblDetalleObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDetalleCategoria" runat="server" ControlToValidate="txtDetalleCategoria" ErrorMessage="Texto demasiado largo" Display="Dynamic" />
    <asp:Label ID="lblModRiesgo" runat="server" Text="Modalidad de riesgo" /><br />
    <asp:DropDownList ID="drpModRiesgo" runat="server" />
    <asp:Label ID="lblNombreModRiesgo" runat="server" Visible="false" /><br />
    <asp:Button ID="btnListarModRiesgo" runat="server" Text="Modalidades de riesgo" CausesValidation="false" />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="20" />
    <asp:Button ID="btnAgregarCategoria" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtraCategoria" runat="server" Text="Adicionar otra categoría" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>

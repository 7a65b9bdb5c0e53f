<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarCategoriaBcp.aspx.vb" Inherits="ZalsaNex.EditarCategoriaBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarCategoriaBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdModRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblMantenimientoCategoria" runat="server" Text="Mantenimiento Categoria" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblDescripcionCategoria" runat="server" Text="Descripcion Categoria" />
    <asp:TextBox ID="txtDescripcionCategoria" runat="server" />
    <asp:RequiredFieldValidator ID="rfvDescripcionCategoria" runat="server" ControlToValidate="txtDescripcionCategoria" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="Descripcion Obligatorio" />
    <asp:Label ID="lblDetalleCategoria" runat="server" Text="Detalle Categoria" />
    <asp:TextBox ID="txtDetalleCategoria" runat="server" TextMode="MultiLine" Rows="3" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDetalleCategoria" runat="server" ControlToValidate="txtDetalleCategoria" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblDetalleObligatorio" runat="server" Text="Detalle Obligatorio" />
    <asp:CustomValidator ID="cvDetalleCategoria" runat="server" ControlToValidate="txtDetalleCategoria" Display="Dynamic" />
    <asp:Label ID="lblModRiesgo" runat="server" Text="Mod Riesgo" />
    <asp:DropDownList ID="drpModRiesgo" runat="server" />
    <asp:Label ID="lblCodigo" runat="server" Text="Codigo" />
    <asp:TextBox ID="txtCodigo" runat="server" />
    <asp:Button ID="btnAgregarCategoria" runat="server" Text="Agregar Categoria" />
    <asp:Button ID="btnAdicionarOtraCategoria" runat="server" CausesValidation="false" Visible="false" Text="Adicionar Otra Categoria" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Visible="false" Text="Volver" />
</asp:Content>

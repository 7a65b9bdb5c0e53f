<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarProductosYServicios.aspx.vb" Inherits="ZalsaNex.EditarProductosYServicios" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarProductosYServicios" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdProductoServicio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Productos y servicios" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreE" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Producto o servicio" /><br />
    <asp:Label ID="lblEditarProducto" runat="server" Text="Datos del producto o servicio" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblProducto" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtProducto" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtProducto" ErrorMessage="Escriba el nombre del producto o servicio." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatoria" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleProducto" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDetalleProducto" runat="server" TextMode="MultiLine" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDetalleProducto" runat="server" ControlToValidate="txtDetalleProducto" ErrorMessage="Escriba la descripción del producto o servicio." Display="Dynamic" />
    <asp:CustomValidator ID="cvDetalleProducto" runat="server" ControlToValidate="txtDetalleProducto" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="Máximo 500 caracteres" /><br />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" CausesValidation="false" Text="Modificar" />
    <asp:Button ID="btnAdicionarOtroProducto" runat="server" CausesValidation="false" Text="Adicionar otro" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>

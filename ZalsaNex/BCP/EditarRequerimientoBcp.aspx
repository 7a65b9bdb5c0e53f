<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarRequerimientoBcp.aspx.vb" Inherits="ZalsaNex.EditarRequerimientoBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarRequerimientoBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdRequerimientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRequerimientoNuevo" runat="server" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblDescripcionRequerimiento" runat="server" Text="Descripcion Requerimiento" />
    <asp:TextBox ID="txtDescripcionRequerimiento" runat="server" />
    <asp:RequiredFieldValidator ID="rfvDescripcionRequerimiento" runat="server" ControlToValidate="txtDescripcionRequerimiento" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblNombreObligatorio" runat="server" Text="(*) Campo obligatorio" />
    <asp:Label ID="lblDetalleRequerimiento" runat="server" Text="Detalle Requerimiento" />
    <asp:TextBox ID="txtDetalleRequerimiento" runat="server" TextMode="MultiLine" Rows="3" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDetalleRequerimiento" runat="server" ControlToValidate="txtDetalleRequerimiento" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:CustomValidator ID="cvDetalleRequerimiento" runat="server" ControlToValidate="txtDetalleRequerimiento" Display="Dynamic" />
    <asp:Label ID="lblCodigo" runat="server" Text="Codigo" />
    <asp:TextBox ID="txtCodigo" runat="server" />
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnAdicionarOtro" runat="server" CausesValidation="false" Text="Adicionar Otro" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Visible="false" Text="Volver" />
</asp:Content>
